/*
 * Turns the application's COM connection point into add_ and remove_ pairs for each event of
 * IEurekaApplicationEvents_Event. The constructor keeps only a weak reference to the connection
 * point container. The first add_ call looks up the connection point through Init, and every add_
 * advises a new IEurekaApplicationEvents_SinkHelper that carries one handler and its COM cookie.
 * Each remove_ unadvises the first helper holding an equal handler; after the last helper it
 * releases the connection point and clears both fields, so a later add_ runs Init again. All
 * accessors lock this instance, which guards that shared state.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;

namespace Eureka
{
    internal sealed partial class IEurekaApplicationEvents_EventProvider : IEurekaApplicationEvents_Event, IDisposable
    {
        /// <summary>
        /// Weak reference to the IConnectionPointContainer passed to the constructor, so this
        /// provider does not keep the application object alive. It is read only by Init, which
        /// means the container must still be reachable when the first handler is added after
        /// construction or after every handler was removed. If it has been collected, Target is
        /// null and the FindConnectionPoint call cannot be made on it.
        /// </summary>
        private System.WeakReference m_wkConnectionPointContainer;

        /// <summary>
        /// One IEurekaApplicationEvents_SinkHelper per successful add_ call, in the order they were
        /// added, shared by all events. It is null before the first add_ and again after the last
        /// matching remove_. Every remove_ checks it for null first, so a remove with nothing
        /// subscribed returns without touching COM.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Connection point for the event interface, fetched lazily by Init and released with
        /// Marshal.ReleaseComObject when the helper list empties. Its null state is the signal
        /// every add_ uses to decide whether Init must run. It is only read or written while the
        /// monitor on this instance is held.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point and starts a fresh, empty helper list. Every add_ calls it
        /// only while holding the monitor and only when m_ConnectionPoint is null, so it runs at
        /// most once per subscribed period. Because it replaces m_aEventSinkHelpers outright,
        /// running it while helpers were still listed would drop their cookies.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            // Interface id of the outgoing event interface that the container is asked for.
            // FindConnectionPoint in the ComTypes interop signature turns a failing HRESULT, such
            // as an id the container does not expose, into a COMException, so Init then leaves
            // both fields unchanged.
            Guid guid = new Guid(new byte[] { 0x53, 0xb9, 8, 0x1f, 0x18, 0xdd, 0xb2, 0x4d, 0xb0, 11, 0x54, 0x38, 0x77, 0x5c, 0xa4, 0x9b });
            ((IConnectionPointContainer) this.m_wkConnectionPointContainer.Target).FindConnectionPoint(ref guid, out ppCP);
            this.m_ConnectionPoint = ppCP;
            // The list is created only after the lookup succeeded, so a failing lookup leaves
            // m_aEventSinkHelpers null and the next add_ tries Init again.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Takes the runtime callable wrapper of the application object. The cast throws
        /// InvalidCastException at construction if RCWObj does not implement
        /// IConnectionPointContainer, which is the only check made here; no COM call happens until
        /// the first add_.
        /// </summary>
        public IEurekaApplicationEvents_EventProvider(object RCWObj)
        {
            // trackResurrection is false, so the reference stops reporting the object as soon as
            // it becomes eligible for finalization, not after the finalizer has run.
            this.m_wkConnectionPointContainer = new System.WeakReference((IConnectionPointContainer) RCWObj, false);
        }

        /// <summary>
        /// Subscribes one OnAllowFunc handler by advising its own sink on the connection point. A
        /// handler added twice gets two sinks and two cookies, so it is called twice per event and
        /// needs two remove_OnAllowFunc calls. The same steps repeat in every add_ accessor below,
        /// differing only in which delegate field of the helper is set.
        /// </summary>
        public void add_OnAllowFunc(IEurekaApplicationEvents_OnAllowFuncEventHandler hOnAllowFunc)
        {
            // lockTaken is passed by reference so that Monitor.Enter reports whether the lock was
            // really taken; the finally block exits only in that case, and a failure before
            // acquisition does not call Monitor.Exit on a monitor this thread never held.
            bool lockTaken = false;
            try
            {
                // The monitor on this instance serializes every add_ and remove_, so two threads
                // cannot both see a null m_ConnectionPoint and run Init twice, and the list is
                // never changed while another accessor is iterating it.
                Monitor.Enter(this, ref lockTaken);
                // A null connection point means nothing is subscribed, either because this is the
                // first add_ or because a remove_ released everything; both cases need a fresh
                // lookup.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // A new helper for each call keeps every subscription independent: it has its own
                // cookie, so removing one handler never disconnects another.
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise registers the helper with the application and returns the cookie that
                // identifies this connection. If it throws, the helper is never added to the list
                // and the lock is still released by the finally block, leaving the provider as it
                // was apart from a possible Init.
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                // The cookie is kept on the helper because the matching remove_ must pass exactly
                // this value to Unadvise; without it the connection could not be closed.
                item.m_dwCookie = pdwCookie;
                item.m_OnAllowFuncDelegate = hOnAllowFunc;
                // Adding to the list after Advise succeeded keeps the invariant that every listed
                // helper owns a live cookie on m_ConnectionPoint.
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                // Exits the monitor only if Enter took it, matching the lockTaken contract of
                // Monitor.Enter.
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnApplicationReady handler through its own advised sink. If this is the
        /// first subscription of any kind, Init runs first under the same lock, so the lookup and
        /// the Advise are atomic with respect to other accessors.
        /// </summary>
        public void add_OnApplicationReady(IEurekaApplicationEvents_OnApplicationReadyEventHandler hOnApplicationReady)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                // On a second or later add_ the connection point fetched earlier is reused; each
                // call adds one more advise on the same connection point, not a new connection
                // point.
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnApplicationReadyDelegate = hOnApplicationReady;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnCloseProject handler. The helper list is shared by all events, so after
        /// adding, say, one OnCollision and one OnCloseProject handler the list holds two helpers
        /// with two different cookies on the same connection point.
        /// </summary>
        public void add_OnCloseProject(IEurekaApplicationEvents_OnCloseProjectEventHandler hOnCloseProject)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                // Only the OnCloseProject delegate field of this helper is assigned here, which is
                // what lets remove_OnCloseProject tell this helper apart from helpers created for
                // other events.
                item.m_OnCloseProjectDelegate = hOnCloseProject;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnCollision handler. Nothing checks the handler for null: a null handler
        /// is still advised and listed, and since remove_OnCollision skips helpers whose field is
        /// null, that sink stays advised until nothing else empties the list.
        /// </summary>
        public void add_OnCollision(IEurekaApplicationEvents_OnCollisionEventHandler hOnCollision)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnCollisionDelegate = hOnCollision;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnCommand handler, using the same lazy Init, one-sink-per-handler Advise
        /// and cookie bookkeeping as every other add_ accessor, all done while holding the monitor
        /// on this instance.
        /// </summary>
        public void add_OnCommand(IEurekaApplicationEvents_OnCommandEventHandler hOnCommand)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                // The out cookie is written by Advise; the zero assigned just before is only its
                // value until Advise returns.
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnCommandDelegate = hOnCommand;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnConnect handler. The weak container reference is only read inside Init,
        /// so after the connection point is cached, later add_ calls like this one no longer depend
        /// on that reference.
        /// </summary>
        public void add_OnConnect(IEurekaApplicationEvents_OnConnectEventHandler hOnConnect)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnConnectDelegate = hOnConnect;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnControllerFileLoaded handler by creating and advising a dedicated
        /// helper. Removal later has to pass a delegate equal to this one, meaning the same method
        /// on the same target object, or the helper stays advised.
        /// </summary>
        public void add_OnControllerFileLoaded(IEurekaApplicationEvents_OnControllerFileLoadedEventHandler hOnControllerFileLoaded)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnControllerFileLoadedDelegate = hOnControllerFileLoaded;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnDigitizer3D handler. Each call grows the shared list by exactly one
        /// helper, so after n successful add_ calls of any kind with no removes the list count is
        /// n.
        /// </summary>
        public void add_OnDigitizer3D(IEurekaApplicationEvents_OnDigitizer3DEventHandler hOnDigitizer3D)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnDigitizer3DDelegate = hOnDigitizer3D;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnDisconnect handler. The helper is advised before its delegate field is
        /// assigned; both steps happen while this instance's monitor is held, but the monitor does
        /// not stop the application from calling the sink in between.
        /// </summary>
        public void add_OnDisconnect(IEurekaApplicationEvents_OnDisconnectEventHandler hOnDisconnect)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnDisconnectDelegate = hOnDisconnect;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnECamEvent handler with its own sink and cookie, reusing the cached
        /// connection point when one exists and running Init first when it does not.
        /// </summary>
        public void add_OnECamEvent(IEurekaApplicationEvents_OnECamEventEventHandler hOnECamEvent)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnECamEventDelegate = hOnECamEvent;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnEndMaterialRemoval handler. Subscribing both this and the
        /// OnStartMaterialRemoval handler yields two separate helpers, each removable on its own
        /// without affecting the other.
        /// </summary>
        public void add_OnEndMaterialRemoval(IEurekaApplicationEvents_OnEndMaterialRemovalEventHandler hOnEndMaterialRemoval)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnEndMaterialRemovalDelegate = hOnEndMaterialRemoval;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnExportReport handler. If Init or Advise throws, the exception leaves
        /// this method after the finally block has released the monitor, and the handler is not
        /// recorded.
        /// </summary>
        public void add_OnExportReport(IEurekaApplicationEvents_OnExportReportEventHandler hOnExportReport)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnExportReportDelegate = hOnExportReport;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnIdle handler by advising a new helper and listing it. The list order has
        /// no effect on delivery; it only decides which of several equal handlers remove_OnIdle
        /// takes out first.
        /// </summary>
        public void add_OnIdle(IEurekaApplicationEvents_OnIdleEventHandler hOnIdle)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnIdleDelegate = hOnIdle;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnInitMenu handler. As with every add_, the list and the connection point
        /// are only touched inside the monitor, so concurrent subscribers from different threads
        /// each get their own cookie.
        /// </summary>
        public void add_OnInitMenu(IEurekaApplicationEvents_OnInitMenuEventHandler hOnInitMenu)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnInitMenuDelegate = hOnInitMenu;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnInitToolBar handler through a newly advised helper whose only assigned
        /// delegate is this one.
        /// </summary>
        public void add_OnInitToolBar(IEurekaApplicationEvents_OnInitToolBarEventHandler hOnInitToolBar)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnInitToolBarDelegate = hOnInitToolBar;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnLogMessage handler. Adding the same delegate instance three times
        /// creates three helpers; each of three remove_OnLogMessage calls then takes out one, in
        /// list order.
        /// </summary>
        public void add_OnLogMessage(IEurekaApplicationEvents_OnLogMessageEventHandler hOnLogMessage)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnLogMessageDelegate = hOnLogMessage;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnNewProject handler. After every earlier handler was removed,
        /// m_ConnectionPoint is null again, so this call repeats the lookup through Init before
        /// advising.
        /// </summary>
        public void add_OnNewProject(IEurekaApplicationEvents_OnNewProjectEventHandler hOnNewProject)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnNewProjectDelegate = hOnNewProject;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnOpenProject handler, storing the cookie from Advise on its helper so
        /// that remove_OnOpenProject can unadvise exactly this connection later.
        /// </summary>
        public void add_OnOpenProject(IEurekaApplicationEvents_OnOpenProjectEventHandler hOnOpenProject)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnOpenProjectDelegate = hOnOpenProject;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnPlayListEvent handler with one helper and one Advise, following the same
        /// locked sequence as the accessors above.
        /// </summary>
        public void add_OnPlayListEvent(IEurekaApplicationEvents_OnPlayListEventEventHandler hOnPlayListEvent)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnPlayListEventDelegate = hOnPlayListEvent;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnPostProcSave handler. Each add_ and its remove_ must be paired by the
        /// caller; nothing here removes helpers on its own, so an unremoved handler stays advised.
        /// </summary>
        public void add_OnPostProcSave(IEurekaApplicationEvents_OnPostProcSaveEventHandler hOnPostProcSave)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnPostProcSaveDelegate = hOnPostProcSave;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnProgress handler. Each subscription costs one Advise round trip to the
        /// application, made while the monitor is held, so other accessors on this provider wait
        /// for it.
        /// </summary>
        public void add_OnProgress(IEurekaApplicationEvents_OnProgressEventHandler hOnProgress)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnProgressDelegate = hOnProgress;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnQuit handler by advising its own helper on the lazily fetched connection
        /// point.
        /// </summary>
        public void add_OnQuit(IEurekaApplicationEvents_OnQuitEventHandler hOnQuit)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnQuitDelegate = hOnQuit;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnRestart handler. The helper is listed only after its cookie and delegate
        /// are set, so any remove_ that later finds it has a valid cookie to pass to Unadvise.
        /// </summary>
        public void add_OnRestart(IEurekaApplicationEvents_OnRestartEventHandler hOnRestart)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnRestartDelegate = hOnRestart;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSaveBackup handler through a dedicated advised helper, running Init
        /// first when no connection point is cached.
        /// </summary>
        public void add_OnSaveBackup(IEurekaApplicationEvents_OnSaveBackupEventHandler hOnSaveBackup)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnSaveBackupDelegate = hOnSaveBackup;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSaveProject handler. Because helpers are shared across events, the
        /// presence of this one alone keeps the connection point alive even after every other
        /// event's handlers are removed.
        /// </summary>
        public void add_OnSaveProject(IEurekaApplicationEvents_OnSaveProjectEventHandler hOnSaveProject)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnSaveProjectDelegate = hOnSaveProject;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSimulationEnd handler with the usual lazy lookup, Advise, cookie store
        /// and list append, all inside the monitor.
        /// </summary>
        public void add_OnSimulationEnd(IEurekaApplicationEvents_OnSimulationEndEventHandler hOnSimulationEnd)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnSimulationEndDelegate = hOnSimulationEnd;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSimulationRunning handler. A separate sink per handler means two
        /// handlers for this event are two independent advises, each called by the application on
        /// its own.
        /// </summary>
        public void add_OnSimulationRunning(IEurekaApplicationEvents_OnSimulationRunningEventHandler hOnSimulationRunning)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnSimulationRunningDelegate = hOnSimulationRunning;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSimulationTick handler by creating, advising and listing a helper that
        /// carries only this delegate.
        /// </summary>
        public void add_OnSimulationTick(IEurekaApplicationEvents_OnSimulationTickEventHandler hOnSimulationTick)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnSimulationTickDelegate = hOnSimulationTick;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnStartMaterialRemoval handler; its helper and cookie are independent of
        /// any OnEndMaterialRemoval subscription.
        /// </summary>
        public void add_OnStartMaterialRemoval(IEurekaApplicationEvents_OnStartMaterialRemovalEventHandler hOnStartMaterialRemoval)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnStartMaterialRemovalDelegate = hOnStartMaterialRemoval;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnUpdateCommandUI handler. As elsewhere, a failure inside Advise leaves
        /// the list unchanged, so a retry does not leave a half-registered helper behind.
        /// </summary>
        public void add_OnUpdateCommandUI(IEurekaApplicationEvents_OnUpdateCommandUIEventHandler hOnUpdateCommandUI)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnUpdateCommandUIDelegate = hOnUpdateCommandUI;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnUserOption handler, the last add_ accessor, following the same locked
        /// lazy Init, Advise and record sequence as all the others.
        /// </summary>
        public void add_OnUserOption(IEurekaApplicationEvents_OnUserOptionEventHandler hOnUserOption)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IEurekaApplicationEvents_SinkHelper item = new IEurekaApplicationEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_OnUserOptionDelegate = hOnUserOption;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Runs Finalize now and then removes the object from the finalization queue. It takes no
        /// lock and does not touch the helper list or the connection point directly.
        /// </summary>
        public void Dispose()
        {
            // Finalize is protected on object, so it is reached through reflection with NonPublic
            // and Instance binding flags; invoking a virtual method this way dispatches to the
            // most derived override of this instance.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            // SuppressFinalize keeps the garbage collector from calling the finalizer again later,
            // since it has just been invoked explicitly.
            System.GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Unsubscribes one OnAllowFunc handler by finding the first helper whose OnAllowFunc
        /// delegate equals it, unadvising that helper's cookie and dropping it from the list. A
        /// handler that was never added, or a null argument, matches nothing and the call returns
        /// without a change. Every remove_ accessor below repeats these steps for its own delegate
        /// field.
        /// </summary>
        public void remove_OnAllowFunc(IEurekaApplicationEvents_OnAllowFuncEventHandler hOnAllowFunc)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                // A null list means nothing is subscribed, either before the first add_ or after
                // the last helper was removed; skipping the loop here also keeps
                // m_ConnectionPoint, which is null in that state, from being used.
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is read once before the loop. That is enough because the loop
                    // breaks right after the only RemoveAt, so it never reads an index past the
                    // shortened list.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // Helpers for all events live in this list, so most entries have a null
                        // OnAllowFunc field and are passed over by the null test that follows.
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Delegate.Equals compares delegate type, target object and method, and
                        // for multicast delegates the invocation list, so a new delegate over the
                        // same method and target matches, while a different lambda instance or
                        // target does not.
                        if (helper.m_OnAllowFuncDelegate != null && helper.m_OnAllowFuncDelegate.Equals(hOnAllowFunc))
                        {
                            // The helper leaves the list before Unadvise is called, which keeps
                            // the list from naming a connection that is being closed.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // Passing the stored cookie closes exactly the connection opened by
                            // the matching add_; other helpers advised on the same connection
                            // point keep receiving events.
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count is the size before RemoveAt, so a value of 1 means the list is
                            // now empty. Example: with two helpers, the first remove sees 2 and
                            // keeps the connection point; the next sees 1 and releases it.
                            if (count <= 1)
                            {
                                // Drops this provider's reference on the connection point wrapper
                                // once nothing is advised on it, instead of waiting for the
                                // garbage collector to release it.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                // Clearing both fields returns the provider to its initial state:
                                // remove_ calls become no-ops and the next add_ runs Init again
                                // for a new lookup.
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Only the first matching helper is removed per call; equal handlers
                            // added more than once need one remove_ each.
                            break;
                        }
                    }
                }
            }
            finally
            {
                // Exits the monitor only when Monitor.Enter reported that it was taken.
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnApplicationReady handler. The search stops at the first equal
        /// delegate, so if the same handler was added twice, one call leaves the second
        /// subscription advised.
        /// </summary>
        public void remove_OnApplicationReady(IEurekaApplicationEvents_OnApplicationReadyEventHandler hOnApplicationReady)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnApplicationReadyDelegate != null && helper.m_OnApplicationReadyDelegate.Equals(hOnApplicationReady))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // The cookie was stored on the helper by add_OnApplicationReady right
                            // after Advise returned it, so this closes exactly that connection.
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnCloseProject handler by matching the helper's OnCloseProject field,
        /// unadvising its cookie and, if it was the last listed helper of any event, releasing the
        /// connection point.
        /// </summary>
        public void remove_OnCloseProject(IEurekaApplicationEvents_OnCloseProjectEventHandler hOnCloseProject)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnCloseProjectDelegate != null && helper.m_OnCloseProjectDelegate.Equals(hOnCloseProject))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // A count above 1 here means helpers for this or other events remain,
                            // so the connection point must stay alive for them.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnCollision handler. If helpers for OnCollision and OnIdle are both
        /// listed, the count read here is 2, so after this removal m_ConnectionPoint stays set for
        /// the OnIdle helper.
        /// </summary>
        public void remove_OnCollision(IEurekaApplicationEvents_OnCollisionEventHandler hOnCollision)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // The null check before Equals skips helpers created for other events,
                        // whose OnCollision field was never assigned.
                        if (helper.m_OnCollisionDelegate != null && helper.m_OnCollisionDelegate.Equals(hOnCollision))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnCommand handler, taking the same monitor as the add_ accessors so
        /// that the list cannot change during the search.
        /// </summary>
        public void remove_OnCommand(IEurekaApplicationEvents_OnCommandEventHandler hOnCommand)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnCommandDelegate != null && helper.m_OnCommandDelegate.Equals(hOnCommand))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnConnect handler. When it was the only helper left, the connection
        /// point wrapper is released and both fields are cleared, so a later add_OnConnect looks
        /// the connection point up again.
        /// </summary>
        public void remove_OnConnect(IEurekaApplicationEvents_OnConnectEventHandler hOnConnect)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnConnectDelegate != null && helper.m_OnConnectDelegate.Equals(hOnConnect))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnControllerFileLoaded handler by equality on its delegate field, then
        /// unadvises the cookie recorded when it was added.
        /// </summary>
        public void remove_OnControllerFileLoaded(IEurekaApplicationEvents_OnControllerFileLoadedEventHandler hOnControllerFileLoaded)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnControllerFileLoadedDelegate != null && helper.m_OnControllerFileLoadedDelegate.Equals(hOnControllerFileLoaded))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnDigitizer3D handler. The list is searched from the front, so among
        /// equal handlers the one added earliest is removed first.
        /// </summary>
        public void remove_OnDigitizer3D(IEurekaApplicationEvents_OnDigitizer3DEventHandler hOnDigitizer3D)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnDigitizer3DDelegate != null && helper.m_OnDigitizer3DDelegate.Equals(hOnDigitizer3D))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnDisconnect handler, following the same locked search, RemoveAt,
        /// Unadvise and release-when-last sequence as every remove_ accessor.
        /// </summary>
        public void remove_OnDisconnect(IEurekaApplicationEvents_OnDisconnectEventHandler hOnDisconnect)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnDisconnectDelegate != null && helper.m_OnDisconnectDelegate.Equals(hOnDisconnect))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnECamEvent handler. Passing a delegate never given to add_OnECamEvent
        /// finds no match, and the loop ends with the list and connection point unchanged.
        /// </summary>
        public void remove_OnECamEvent(IEurekaApplicationEvents_OnECamEventEventHandler hOnECamEvent)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnECamEventDelegate != null && helper.m_OnECamEventDelegate.Equals(hOnECamEvent))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnEndMaterialRemoval handler without affecting an
        /// OnStartMaterialRemoval subscription, since that one lives on its own helper with its own
        /// cookie.
        /// </summary>
        public void remove_OnEndMaterialRemoval(IEurekaApplicationEvents_OnEndMaterialRemovalEventHandler hOnEndMaterialRemoval)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnEndMaterialRemovalDelegate != null && helper.m_OnEndMaterialRemovalDelegate.Equals(hOnEndMaterialRemoval))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnExportReport handler. The loop breaks right after removal, so no
        /// index is read from the shortened list.
        /// </summary>
        public void remove_OnExportReport(IEurekaApplicationEvents_OnExportReportEventHandler hOnExportReport)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnExportReportDelegate != null && helper.m_OnExportReportDelegate.Equals(hOnExportReport))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnIdle handler. With three helpers listed, removing any one sees a
        /// count of 3 and only closes that helper's connection; the release happens on the remove
        /// that finds the list at 1.
        /// </summary>
        public void remove_OnIdle(IEurekaApplicationEvents_OnIdleEventHandler hOnIdle)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnIdleDelegate != null && helper.m_OnIdleDelegate.Equals(hOnIdle))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnInitMenu handler by matching its delegate field, removing the helper
        /// and unadvising its cookie under the monitor.
        /// </summary>
        public void remove_OnInitMenu(IEurekaApplicationEvents_OnInitMenuEventHandler hOnInitMenu)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnInitMenuDelegate != null && helper.m_OnInitMenuDelegate.Equals(hOnInitMenu))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnInitToolBar handler. A null argument never equals a non-null
        /// delegate, so such a call leaves everything as it was.
        /// </summary>
        public void remove_OnInitToolBar(IEurekaApplicationEvents_OnInitToolBarEventHandler hOnInitToolBar)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnInitToolBarDelegate != null && helper.m_OnInitToolBarDelegate.Equals(hOnInitToolBar))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnLogMessage handler. If the same delegate was added three times, each
        /// call removes one helper, and the third also releases the connection point if nothing
        /// else is listed.
        /// </summary>
        public void remove_OnLogMessage(IEurekaApplicationEvents_OnLogMessageEventHandler hOnLogMessage)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnLogMessageDelegate != null && helper.m_OnLogMessageDelegate.Equals(hOnLogMessage))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnNewProject handler and, when it was the final helper, returns the
        /// provider to the state where the next add_ runs Init.
        /// </summary>
        public void remove_OnNewProject(IEurekaApplicationEvents_OnNewProjectEventHandler hOnNewProject)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnNewProjectDelegate != null && helper.m_OnNewProjectDelegate.Equals(hOnNewProject))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnOpenProject handler using the cookie stored by add_OnOpenProject, so
        /// only that one connection is closed.
        /// </summary>
        public void remove_OnOpenProject(IEurekaApplicationEvents_OnOpenProjectEventHandler hOnOpenProject)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnOpenProjectDelegate != null && helper.m_OnOpenProjectDelegate.Equals(hOnOpenProject))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnPlayListEvent handler with the same first-match, remove, unadvise and
        /// release-when-empty steps as the other remove_ accessors.
        /// </summary>
        public void remove_OnPlayListEvent(IEurekaApplicationEvents_OnPlayListEventEventHandler hOnPlayListEvent)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnPlayListEventDelegate != null && helper.m_OnPlayListEventDelegate.Equals(hOnPlayListEvent))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnPostProcSave handler. Because the test reads only the OnPostProcSave
        /// field, a delegate that happens to be subscribed to another event as well is removed only
        /// from this event.
        /// </summary>
        public void remove_OnPostProcSave(IEurekaApplicationEvents_OnPostProcSaveEventHandler hOnPostProcSave)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnPostProcSaveDelegate != null && helper.m_OnPostProcSaveDelegate.Equals(hOnPostProcSave))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnProgress handler. The Unadvise call is a round trip to the
        /// application made while the monitor is held, so other accessors wait for it.
        /// </summary>
        public void remove_OnProgress(IEurekaApplicationEvents_OnProgressEventHandler hOnProgress)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnProgressDelegate != null && helper.m_OnProgressDelegate.Equals(hOnProgress))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnQuit handler by equality on its delegate field and unadvises the
        /// matching helper's cookie.
        /// </summary>
        public void remove_OnQuit(IEurekaApplicationEvents_OnQuitEventHandler hOnQuit)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnQuitDelegate != null && helper.m_OnQuitDelegate.Equals(hOnQuit))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnRestart handler; the count check after Unadvise decides whether this
        /// removal emptied the shared list.
        /// </summary>
        public void remove_OnRestart(IEurekaApplicationEvents_OnRestartEventHandler hOnRestart)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnRestartDelegate != null && helper.m_OnRestartDelegate.Equals(hOnRestart))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnSaveBackup handler, leaving any other helpers and the connection
        /// point in place unless this was the last listed helper.
        /// </summary>
        public void remove_OnSaveBackup(IEurekaApplicationEvents_OnSaveBackupEventHandler hOnSaveBackup)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnSaveBackupDelegate != null && helper.m_OnSaveBackupDelegate.Equals(hOnSaveBackup))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnSaveProject handler. Releasing the connection point only when the
        /// list empties is what lets handlers of other events keep working after this one is gone.
        /// </summary>
        public void remove_OnSaveProject(IEurekaApplicationEvents_OnSaveProjectEventHandler hOnSaveProject)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnSaveProjectDelegate != null && helper.m_OnSaveProjectDelegate.Equals(hOnSaveProject))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnSimulationEnd handler by locating the first helper with an equal
        /// delegate and closing its advise connection.
        /// </summary>
        public void remove_OnSimulationEnd(IEurekaApplicationEvents_OnSimulationEndEventHandler hOnSimulationEnd)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnSimulationEndDelegate != null && helper.m_OnSimulationEndDelegate.Equals(hOnSimulationEnd))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnSimulationRunning handler. When two equal handlers were added, the
        /// first call removes the earlier helper and the second call the later one.
        /// </summary>
        public void remove_OnSimulationRunning(IEurekaApplicationEvents_OnSimulationRunningEventHandler hOnSimulationRunning)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnSimulationRunningDelegate != null && helper.m_OnSimulationRunningDelegate.Equals(hOnSimulationRunning))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnSimulationTick handler using the same locked sequence; a call with no
        /// helpers listed returns at the null check without any COM call.
        /// </summary>
        public void remove_OnSimulationTick(IEurekaApplicationEvents_OnSimulationTickEventHandler hOnSimulationTick)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnSimulationTickDelegate != null && helper.m_OnSimulationTickDelegate.Equals(hOnSimulationTick))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnStartMaterialRemoval handler, independent of any OnEndMaterialRemoval
        /// helper, which has its own cookie.
        /// </summary>
        public void remove_OnStartMaterialRemoval(IEurekaApplicationEvents_OnStartMaterialRemovalEventHandler hOnStartMaterialRemoval)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnStartMaterialRemovalDelegate != null && helper.m_OnStartMaterialRemovalDelegate.Equals(hOnStartMaterialRemoval))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnUpdateCommandUI handler by equality on its delegate field, unadvising
        /// its cookie and releasing the connection point if the list is now empty.
        /// </summary>
        public void remove_OnUpdateCommandUI(IEurekaApplicationEvents_OnUpdateCommandUIEventHandler hOnUpdateCommandUI)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnUpdateCommandUIDelegate != null && helper.m_OnUpdateCommandUIDelegate.Equals(hOnUpdateCommandUI))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one OnUserOption handler, the last remove_ accessor, with the same
        /// first-match search and release-when-last rule as all the others.
        /// </summary>
        public void remove_OnUserOption(IEurekaApplicationEvents_OnUserOptionEventHandler hOnUserOption)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if (helper.m_OnUserOptionDelegate != null && helper.m_OnUserOptionDelegate.Equals(hOnUserOption))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }
    }
}
