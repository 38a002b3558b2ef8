/*
 * The application's outgoing event interface, the handler type of each of its events, and the
 * IEurekaApplicationEvents_Event interface through which managed code subscribes to them. The
 * DispIds 1 to 31 follow the order of IEurekaApplicationEvents_SinkHelper and are new: the type
 * library files here do not give them.
 */
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// A sink for this interface is called through IDispatch with the DispIds below, and the
    /// arguments arrive in declaration order. The Guid is the key under which the example finds
    /// this connection point, through source.Points[typeof(IEurekaApplicationEvents).GUID].
    /// </summary>
    [ComImport, Guid("1F08B953-DD18-4DB2-B00B-5438775CA49B"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaApplicationEvents
    {
        /// <summary>
        /// Parameters typed object accept whatever VARIANT the source sends, so handlers must check
        /// the actual type themselves.
        /// </summary>
        [DispId(1)] void OnConnect(object a);
        [DispId(2)] void OnQuit();
        [DispId(3)] void OnCommand(object a);
        [DispId(4)] void OnUpdateCommandUI(object a);
        [DispId(5)] void OnDisconnect(object a);
        [DispId(6)] void OnOpenProject();
        [DispId(7)] void OnCloseProject();
        [DispId(8)] void OnCollision(object a);
        [DispId(9)] void OnNewProject();
        [DispId(10)] void OnRestart();
        /// <summary>
        /// OnSimulationEnd takes an int. The example fires it with DispId 11 and the value 0.
        /// </summary>
        [DispId(11)] void OnSimulationEnd(int a);
        [DispId(12)] void OnStartMaterialRemoval();
        [DispId(13)] void OnEndMaterialRemoval();
        [DispId(14)] void OnSimulationRunning(bool a);
        [DispId(15)] void OnECamEvent(string a, object b, object c);
        [DispId(16)] void OnInitMenu(string a, object b, object c);
        [DispId(17)] void OnIdle();
        [DispId(18)] void OnDigitizer3D(string a, object b, int c);
        [DispId(19)] void OnApplicationReady();
        [DispId(20)] void OnSaveProject(string a, object b);
        /// <summary>
        /// OnProgress carries one double. The example fires DispId 21 with 0.25 and then with 0.5.
        /// </summary>
        [DispId(21)] void OnProgress(double a);
        [DispId(22)] void OnPostProcSave(object a, string b);
        [DispId(23)] void OnControllerFileLoaded(object a);
        [DispId(24)] void OnUserOption(int a);
        [DispId(25)] void OnSaveBackup(string a, string b);
        [DispId(26)] void OnLogMessage(object a);
        [DispId(27)] void OnExportReport(string a, string b, string c, object d, object e);
        /// <summary>
        /// OnAllowFunc and OnInitToolBar hand over typed objects, Parameter and ToolBar, rather
        /// than plain object.
        /// </summary>
        [DispId(28)] void OnAllowFunc(Parameter a);
        [DispId(29)] void OnSimulationTick();
        /// <summary>
        /// OnPlayListEvent takes three ints and then a string, in that order.
        /// </summary>
        [DispId(30)] void OnPlayListEvent(int a, int b, int c, string d);
        [DispId(31)] void OnInitToolBar(string a, ToolBar b);
    }

    /// <summary>
    /// Each delegate has the same parameter list as the method of the same name above, so a handler
    /// receives exactly that event's arguments. ComVisible(false) keeps these delegate types out of
    /// what COM sees.
    /// </summary>
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnConnectEventHandler(object a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnQuitEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnCommandEventHandler(object a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnUpdateCommandUIEventHandler(object a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnDisconnectEventHandler(object a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnOpenProjectEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnCloseProjectEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnCollisionEventHandler(object a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnNewProjectEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnRestartEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnSimulationEndEventHandler(int a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnStartMaterialRemovalEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnEndMaterialRemovalEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnSimulationRunningEventHandler(bool a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnECamEventEventHandler(string a, object b, object c);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnInitMenuEventHandler(string a, object b, object c);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnIdleEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnDigitizer3DEventHandler(string a, object b, int c);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnApplicationReadyEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnSaveProjectEventHandler(string a, object b);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnProgressEventHandler(double a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnPostProcSaveEventHandler(object a, string b);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnControllerFileLoadedEventHandler(object a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnUserOptionEventHandler(int a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnSaveBackupEventHandler(string a, string b);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnLogMessageEventHandler(object a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnExportReportEventHandler(string a, string b, string c, object d, object e);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnAllowFuncEventHandler(Parameter a);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnSimulationTickEventHandler();
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnPlayListEventEventHandler(int a, int b, int c, string d);
    [ComVisible(false)] public delegate void IEurekaApplicationEvents_OnInitToolBarEventHandler(string a, ToolBar b);

    /// <summary>
    /// ComEventInterface pairs the source interface with the provider class. When events are used
    /// on a runtime wrapper whose interface inherits this one, such as Application, the runtime
    /// creates IEurekaApplicationEvents_EventProvider to carry them. The example instead constructs
    /// the provider itself over its own ConnectionPointContainer.
    /// </summary>
    [ComEventInterface(typeof(IEurekaApplicationEvents), typeof(IEurekaApplicationEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface IEurekaApplicationEvents_Event
    {
        /// <summary>
        /// Each event uses the delegate made for its method, and each event name matches a method
        /// name in IEurekaApplicationEvents.
        /// </summary>
        event IEurekaApplicationEvents_OnConnectEventHandler OnConnect;
        event IEurekaApplicationEvents_OnQuitEventHandler OnQuit;
        event IEurekaApplicationEvents_OnCommandEventHandler OnCommand;
        event IEurekaApplicationEvents_OnUpdateCommandUIEventHandler OnUpdateCommandUI;
        event IEurekaApplicationEvents_OnDisconnectEventHandler OnDisconnect;
        event IEurekaApplicationEvents_OnOpenProjectEventHandler OnOpenProject;
        event IEurekaApplicationEvents_OnCloseProjectEventHandler OnCloseProject;
        event IEurekaApplicationEvents_OnCollisionEventHandler OnCollision;
        event IEurekaApplicationEvents_OnNewProjectEventHandler OnNewProject;
        event IEurekaApplicationEvents_OnRestartEventHandler OnRestart;
        event IEurekaApplicationEvents_OnSimulationEndEventHandler OnSimulationEnd;
        event IEurekaApplicationEvents_OnStartMaterialRemovalEventHandler OnStartMaterialRemoval;
        event IEurekaApplicationEvents_OnEndMaterialRemovalEventHandler OnEndMaterialRemoval;
        event IEurekaApplicationEvents_OnSimulationRunningEventHandler OnSimulationRunning;
        event IEurekaApplicationEvents_OnECamEventEventHandler OnECamEvent;
        event IEurekaApplicationEvents_OnInitMenuEventHandler OnInitMenu;
        event IEurekaApplicationEvents_OnIdleEventHandler OnIdle;
        event IEurekaApplicationEvents_OnDigitizer3DEventHandler OnDigitizer3D;
        event IEurekaApplicationEvents_OnApplicationReadyEventHandler OnApplicationReady;
        event IEurekaApplicationEvents_OnSaveProjectEventHandler OnSaveProject;
        /// <summary>
        /// The example subscribes two handlers to OnProgress and later removes one of them.
        /// </summary>
        event IEurekaApplicationEvents_OnProgressEventHandler OnProgress;
        event IEurekaApplicationEvents_OnPostProcSaveEventHandler OnPostProcSave;
        event IEurekaApplicationEvents_OnControllerFileLoadedEventHandler OnControllerFileLoaded;
        event IEurekaApplicationEvents_OnUserOptionEventHandler OnUserOption;
        event IEurekaApplicationEvents_OnSaveBackupEventHandler OnSaveBackup;
        event IEurekaApplicationEvents_OnLogMessageEventHandler OnLogMessage;
        event IEurekaApplicationEvents_OnExportReportEventHandler OnExportReport;
        event IEurekaApplicationEvents_OnAllowFuncEventHandler OnAllowFunc;
        event IEurekaApplicationEvents_OnSimulationTickEventHandler OnSimulationTick;
        event IEurekaApplicationEvents_OnPlayListEventEventHandler OnPlayListEvent;
        /// <summary>
        /// OnInitToolBar comes last, matching DispId 31, the highest.
        /// </summary>
        event IEurekaApplicationEvents_OnInitToolBarEventHandler OnInitToolBar;
    }
}
