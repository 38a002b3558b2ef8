/*
 * Adapts calls on the IEurekaApplicationEvents interface to .NET delegates. Each interface method
 * checks its own public delegate field and, if one is set, invokes it with exactly the arguments
 * it received, in the same order. The delegate fields are the only state, and each is independent,
 * so assigning one handler never affects another callback. The constructor is internal, so only
 * code in this assembly can create an instance, and a fresh instance has every field null, which
 * makes every callback do nothing until a handler is stored. Nothing here orders the calls;
 * whatever calls the interface decides when and how often each method runs.
 */
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// FHidden marks the type as hidden in a type library. ClassInterfaceType.None stops COM
    /// interop from building a class interface, so COM clients reach this object only through the
    /// interfaces it implements, here IEurekaApplicationEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IEurekaApplicationEvents_SinkHelper : IEurekaApplicationEvents
    {
        /// <summary>
        /// Each m_On...Delegate field pairs with the interface method of the same name and holds
        /// the handler that method invokes; a null field means that event is dropped. The fields
        /// are public, so any code with a reference can set, replace or clear them, and a combined
        /// delegate built with + runs each of its handlers in turn on one call.
        /// </summary>
        public IEurekaApplicationEvents_OnConnectEventHandler m_OnConnectDelegate;
        public IEurekaApplicationEvents_OnQuitEventHandler m_OnQuitDelegate;
        public IEurekaApplicationEvents_OnCommandEventHandler m_OnCommandDelegate;
        public IEurekaApplicationEvents_OnUpdateCommandUIEventHandler m_OnUpdateCommandUIDelegate;
        public IEurekaApplicationEvents_OnDisconnectEventHandler m_OnDisconnectDelegate;
        public IEurekaApplicationEvents_OnOpenProjectEventHandler m_OnOpenProjectDelegate;
        public IEurekaApplicationEvents_OnCloseProjectEventHandler m_OnCloseProjectDelegate;
        public IEurekaApplicationEvents_OnCollisionEventHandler m_OnCollisionDelegate;
        public IEurekaApplicationEvents_OnNewProjectEventHandler m_OnNewProjectDelegate;
        public IEurekaApplicationEvents_OnRestartEventHandler m_OnRestartDelegate;
        public IEurekaApplicationEvents_OnSimulationEndEventHandler m_OnSimulationEndDelegate;
        public IEurekaApplicationEvents_OnStartMaterialRemovalEventHandler m_OnStartMaterialRemovalDelegate;
        public IEurekaApplicationEvents_OnEndMaterialRemovalEventHandler m_OnEndMaterialRemovalDelegate;
        public IEurekaApplicationEvents_OnSimulationRunningEventHandler m_OnSimulationRunningDelegate;
        public IEurekaApplicationEvents_OnECamEventEventHandler m_OnECamEventDelegate;
        public IEurekaApplicationEvents_OnInitMenuEventHandler m_OnInitMenuDelegate;
        public IEurekaApplicationEvents_OnIdleEventHandler m_OnIdleDelegate;
        public IEurekaApplicationEvents_OnDigitizer3DEventHandler m_OnDigitizer3DDelegate;
        public IEurekaApplicationEvents_OnApplicationReadyEventHandler m_OnApplicationReadyDelegate;
        public IEurekaApplicationEvents_OnSaveProjectEventHandler m_OnSaveProjectDelegate;
        public IEurekaApplicationEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IEurekaApplicationEvents_OnPostProcSaveEventHandler m_OnPostProcSaveDelegate;
        public IEurekaApplicationEvents_OnControllerFileLoadedEventHandler m_OnControllerFileLoadedDelegate;
        public IEurekaApplicationEvents_OnUserOptionEventHandler m_OnUserOptionDelegate;
        public IEurekaApplicationEvents_OnSaveBackupEventHandler m_OnSaveBackupDelegate;
        public IEurekaApplicationEvents_OnLogMessageEventHandler m_OnLogMessageDelegate;
        public IEurekaApplicationEvents_OnExportReportEventHandler m_OnExportReportDelegate;
        public IEurekaApplicationEvents_OnAllowFuncEventHandler m_OnAllowFuncDelegate;
        public IEurekaApplicationEvents_OnSimulationTickEventHandler m_OnSimulationTickDelegate;
        public IEurekaApplicationEvents_OnPlayListEventEventHandler m_OnPlayListEventDelegate;
        public IEurekaApplicationEvents_OnInitToolBarEventHandler m_OnInitToolBarDelegate;
        /// <summary>
        /// The constructor sets this to 0; no member of this class reads or changes it afterwards.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Every method below follows the same pattern: test the field for null, then invoke it.
        /// Without the null test, a missing handler would throw NullReferenceException back to the
        /// caller. Any exception thrown inside a handler still propagates to whoever called
        /// OnConnect, because nothing here catches it.
        /// </summary>
        public void OnConnect(object a)
        {
            if (m_OnConnectDelegate != null)
            {
                m_OnConnectDelegate(a);
                return;
            }
        }

        /// <summary>
        /// This method takes no arguments, so the handler learns only that the call happened.
        /// </summary>
        public void OnQuit()
        {
            if (m_OnQuitDelegate != null)
            {
                m_OnQuitDelegate();
                return;
            }
        }

        /// <summary>
        /// The object argument is passed through unchanged, with no cast or inspection, so the
        /// handler must interpret it.
        /// </summary>
        public void OnCommand(object a)
        {
            if (m_OnCommandDelegate != null)
            {
                m_OnCommandDelegate(a);
                return;
            }
        }

        public void OnUpdateCommandUI(object a)
        {
            if (m_OnUpdateCommandUIDelegate != null)
            {
                m_OnUpdateCommandUIDelegate(a);
                return;
            }
        }

        public void OnDisconnect(object a)
        {
            if (m_OnDisconnectDelegate != null)
            {
                m_OnDisconnectDelegate(a);
                return;
            }
        }

        /// <summary>
        /// Like OnCloseProject and OnNewProject below, this method forwards no arguments at all.
        /// </summary>
        public void OnOpenProject()
        {
            if (m_OnOpenProjectDelegate != null)
            {
                m_OnOpenProjectDelegate();
                return;
            }
        }

        public void OnCloseProject()
        {
            if (m_OnCloseProjectDelegate != null)
            {
                m_OnCloseProjectDelegate();
                return;
            }
        }

        public void OnCollision(object a)
        {
            if (m_OnCollisionDelegate != null)
            {
                m_OnCollisionDelegate(a);
                return;
            }
        }

        public void OnNewProject()
        {
            if (m_OnNewProjectDelegate != null)
            {
                m_OnNewProjectDelegate();
                return;
            }
        }

        public void OnRestart()
        {
            if (m_OnRestartDelegate != null)
            {
                m_OnRestartDelegate();
                return;
            }
        }

        /// <summary>
        /// The int is forwarded as is, and this class places no range on it, so zero or negative
        /// values reach the handler too.
        /// </summary>
        public void OnSimulationEnd(int a)
        {
            if (m_OnSimulationEndDelegate != null)
            {
                m_OnSimulationEndDelegate(a);
                return;
            }
        }

        public void OnStartMaterialRemoval()
        {
            if (m_OnStartMaterialRemovalDelegate != null)
            {
                m_OnStartMaterialRemovalDelegate();
                return;
            }
        }

        public void OnEndMaterialRemoval()
        {
            if (m_OnEndMaterialRemovalDelegate != null)
            {
                m_OnEndMaterialRemovalDelegate();
                return;
            }
        }

        /// <summary>
        /// The bool is forwarded unchanged, so one handler serves both values; for example, a call
        /// with true and a later call with false both reach m_OnSimulationRunningDelegate.
        /// </summary>
        public void OnSimulationRunning(bool a)
        {
            if (m_OnSimulationRunningDelegate != null)
            {
                m_OnSimulationRunningDelegate(a);
                return;
            }
        }

        /// <summary>
        /// The three arguments are forwarded in the order received (a, b, c), and a null string or
        /// null objects are passed through rather than rejected.
        /// </summary>
        public void OnECamEvent(string a, object b, object c)
        {
            if (m_OnECamEventDelegate != null)
            {
                m_OnECamEventDelegate(a, b, c);
                return;
            }
        }

        public void OnInitMenu(string a, object b, object c)
        {
            if (m_OnInitMenuDelegate != null)
            {
                m_OnInitMenuDelegate(a, b, c);
                return;
            }
        }

        public void OnIdle()
        {
            if (m_OnIdleDelegate != null)
            {
                m_OnIdleDelegate();
                return;
            }
        }

        /// <summary>
        /// This signature differs from OnInitMenu only in its last parameter, an int rather than an
        /// object, so the two delegate fields cannot share one handler.
        /// </summary>
        public void OnDigitizer3D(string a, object b, int c)
        {
            if (m_OnDigitizer3DDelegate != null)
            {
                m_OnDigitizer3DDelegate(a, b, c);
                return;
            }
        }

        public void OnApplicationReady()
        {
            if (m_OnApplicationReadyDelegate != null)
            {
                m_OnApplicationReadyDelegate();
                return;
            }
        }

        /// <summary>
        /// Both arguments are forwarded in order, and neither is checked for null.
        /// </summary>
        public void OnSaveProject(string a, object b)
        {
            if (m_OnSaveProjectDelegate != null)
            {
                m_OnSaveProjectDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// The double is forwarded without clamping or rounding, so a value such as 0.5 or 150.0
        /// reaches the handler exactly as received.
        /// </summary>
        public void OnProgress(double a)
        {
            if (m_OnProgressDelegate != null)
            {
                m_OnProgressDelegate(a);
                return;
            }
        }

        public void OnPostProcSave(object a, string b)
        {
            if (m_OnPostProcSaveDelegate != null)
            {
                m_OnPostProcSaveDelegate(a, b);
                return;
            }
        }

        public void OnControllerFileLoaded(object a)
        {
            if (m_OnControllerFileLoadedDelegate != null)
            {
                m_OnControllerFileLoadedDelegate(a);
                return;
            }
        }

        public void OnUserOption(int a)
        {
            if (m_OnUserOptionDelegate != null)
            {
                m_OnUserOptionDelegate(a);
                return;
            }
        }

        /// <summary>
        /// The two strings go to the handler as a then b. Both have the same type, so a handler
        /// that declares its parameters in the other order would swap their meaning without any
        /// compile error.
        /// </summary>
        public void OnSaveBackup(string a, string b)
        {
            if (m_OnSaveBackupDelegate != null)
            {
                m_OnSaveBackupDelegate(a, b);
                return;
            }
        }

        public void OnLogMessage(object a)
        {
            if (m_OnLogMessageDelegate != null)
            {
                m_OnLogMessageDelegate(a);
                return;
            }
        }

        /// <summary>
        /// The five arguments, three strings followed by two objects, keep their positions, so the
        /// handler's parameter order must match; nothing here maps them by name.
        /// </summary>
        public void OnExportReport(string a, string b, string c, object d, object e)
        {
            if (m_OnExportReportDelegate != null)
            {
                m_OnExportReportDelegate(a, b, c, d, e);
                return;
            }
        }

        /// <summary>
        /// This method is void and only invokes the handler, so whatever the handler's delegate
        /// type returns, if anything, is discarded.
        /// </summary>
        public void OnAllowFunc(Parameter a)
        {
            if (m_OnAllowFuncDelegate != null)
            {
                m_OnAllowFuncDelegate(a);
                return;
            }
        }

        /// <summary>
        /// This method takes no arguments, and with no handler set a call costs only the null test.
        /// </summary>
        public void OnSimulationTick()
        {
            if (m_OnSimulationTickDelegate != null)
            {
                m_OnSimulationTickDelegate();
                return;
            }
        }

        /// <summary>
        /// The four arguments, three ints then a string, are forwarded in that order.
        /// </summary>
        public void OnPlayListEvent(int a, int b, int c, string d)
        {
            if (m_OnPlayListEventDelegate != null)
            {
                m_OnPlayListEventDelegate(a, b, c, d);
                return;
            }
        }

        /// <summary>
        /// The ToolBar argument is forwarded as received, after the string.
        /// </summary>
        public void OnInitToolBar(string a, ToolBar b)
        {
            if (m_OnInitToolBarDelegate != null)
            {
                m_OnInitToolBarDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// Stores 0 in m_dwCookie and null in every delegate field, so a new helper forwards
        /// nothing until a handler is assigned to one of the public fields.
        /// </summary>
        internal IEurekaApplicationEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnConnectDelegate = null;
            m_OnQuitDelegate = null;
            m_OnCommandDelegate = null;
            m_OnUpdateCommandUIDelegate = null;
            m_OnDisconnectDelegate = null;
            m_OnOpenProjectDelegate = null;
            m_OnCloseProjectDelegate = null;
            m_OnCollisionDelegate = null;
            m_OnNewProjectDelegate = null;
            m_OnRestartDelegate = null;
            m_OnSimulationEndDelegate = null;
            m_OnStartMaterialRemovalDelegate = null;
            m_OnEndMaterialRemovalDelegate = null;
            m_OnSimulationRunningDelegate = null;
            m_OnECamEventDelegate = null;
            m_OnInitMenuDelegate = null;
            m_OnIdleDelegate = null;
            m_OnDigitizer3DDelegate = null;
            m_OnApplicationReadyDelegate = null;
            m_OnSaveProjectDelegate = null;
            m_OnProgressDelegate = null;
            m_OnPostProcSaveDelegate = null;
            m_OnControllerFileLoadedDelegate = null;
            m_OnUserOptionDelegate = null;
            m_OnSaveBackupDelegate = null;
            m_OnLogMessageDelegate = null;
            m_OnExportReportDelegate = null;
            m_OnAllowFuncDelegate = null;
            m_OnSimulationTickDelegate = null;
            m_OnPlayListEventDelegate = null;
            m_OnInitToolBarDelegate = null;
        }
    }
}
