/*
 * The rest of IEurekaApplicationEvents_EventProvider: the events of IEurekaApplicationEvents_Event,
 * each handing its handler on to the matching add_ or remove_ method, and the finalizer that
 * Dispose invokes.
 */
using System;
using System.Runtime.InteropServices;
using System.Threading;

namespace Eureka
{
    internal sealed partial class IEurekaApplicationEvents_EventProvider
    {
        /// <summary>
        /// The events are implemented explicitly, so they can be reached only through an
        /// IEurekaApplicationEvents_Event reference, as the example does. add passes the handler to
        /// add_OnConnect and remove passes it to remove_OnConnect; nothing else happens here.
        /// </summary>
        event IEurekaApplicationEvents_OnConnectEventHandler IEurekaApplicationEvents_Event.OnConnect
        {
            add { this.add_OnConnect(value); }
            remove { this.remove_OnConnect(value); }
        }

        /// <summary>
        /// OnQuit takes a handler without parameters, and its forwarding works the same way as for
        /// OnConnect.
        /// </summary>
        event IEurekaApplicationEvents_OnQuitEventHandler IEurekaApplicationEvents_Event.OnQuit
        {
            add { this.add_OnQuit(value); }
            remove { this.remove_OnQuit(value); }
        }

        event IEurekaApplicationEvents_OnCommandEventHandler IEurekaApplicationEvents_Event.OnCommand
        {
            add { this.add_OnCommand(value); }
            remove { this.remove_OnCommand(value); }
        }

        event IEurekaApplicationEvents_OnUpdateCommandUIEventHandler IEurekaApplicationEvents_Event.OnUpdateCommandUI
        {
            add { this.add_OnUpdateCommandUI(value); }
            remove { this.remove_OnUpdateCommandUI(value); }
        }

        event IEurekaApplicationEvents_OnDisconnectEventHandler IEurekaApplicationEvents_Event.OnDisconnect
        {
            add { this.add_OnDisconnect(value); }
            remove { this.remove_OnDisconnect(value); }
        }

        event IEurekaApplicationEvents_OnOpenProjectEventHandler IEurekaApplicationEvents_Event.OnOpenProject
        {
            add { this.add_OnOpenProject(value); }
            remove { this.remove_OnOpenProject(value); }
        }

        event IEurekaApplicationEvents_OnCloseProjectEventHandler IEurekaApplicationEvents_Event.OnCloseProject
        {
            add { this.add_OnCloseProject(value); }
            remove { this.remove_OnCloseProject(value); }
        }

        event IEurekaApplicationEvents_OnCollisionEventHandler IEurekaApplicationEvents_Event.OnCollision
        {
            add { this.add_OnCollision(value); }
            remove { this.remove_OnCollision(value); }
        }

        event IEurekaApplicationEvents_OnNewProjectEventHandler IEurekaApplicationEvents_Event.OnNewProject
        {
            add { this.add_OnNewProject(value); }
            remove { this.remove_OnNewProject(value); }
        }

        event IEurekaApplicationEvents_OnRestartEventHandler IEurekaApplicationEvents_Event.OnRestart
        {
            add { this.add_OnRestart(value); }
            remove { this.remove_OnRestart(value); }
        }

        /// <summary>
        /// The example's OnSimulationEnd handler is added through here and runs when DispId 11 is
        /// fired.
        /// </summary>
        event IEurekaApplicationEvents_OnSimulationEndEventHandler IEurekaApplicationEvents_Event.OnSimulationEnd
        {
            add { this.add_OnSimulationEnd(value); }
            remove { this.remove_OnSimulationEnd(value); }
        }

        event IEurekaApplicationEvents_OnStartMaterialRemovalEventHandler IEurekaApplicationEvents_Event.OnStartMaterialRemoval
        {
            add { this.add_OnStartMaterialRemoval(value); }
            remove { this.remove_OnStartMaterialRemoval(value); }
        }

        event IEurekaApplicationEvents_OnEndMaterialRemovalEventHandler IEurekaApplicationEvents_Event.OnEndMaterialRemoval
        {
            add { this.add_OnEndMaterialRemoval(value); }
            remove { this.remove_OnEndMaterialRemoval(value); }
        }

        event IEurekaApplicationEvents_OnSimulationRunningEventHandler IEurekaApplicationEvents_Event.OnSimulationRunning
        {
            add { this.add_OnSimulationRunning(value); }
            remove { this.remove_OnSimulationRunning(value); }
        }

        event IEurekaApplicationEvents_OnECamEventEventHandler IEurekaApplicationEvents_Event.OnECamEvent
        {
            add { this.add_OnECamEvent(value); }
            remove { this.remove_OnECamEvent(value); }
        }

        event IEurekaApplicationEvents_OnInitMenuEventHandler IEurekaApplicationEvents_Event.OnInitMenu
        {
            add { this.add_OnInitMenu(value); }
            remove { this.remove_OnInitMenu(value); }
        }

        event IEurekaApplicationEvents_OnIdleEventHandler IEurekaApplicationEvents_Event.OnIdle
        {
            add { this.add_OnIdle(value); }
            remove { this.remove_OnIdle(value); }
        }

        event IEurekaApplicationEvents_OnDigitizer3DEventHandler IEurekaApplicationEvents_Event.OnDigitizer3D
        {
            add { this.add_OnDigitizer3D(value); }
            remove { this.remove_OnDigitizer3D(value); }
        }

        event IEurekaApplicationEvents_OnApplicationReadyEventHandler IEurekaApplicationEvents_Event.OnApplicationReady
        {
            add { this.add_OnApplicationReady(value); }
            remove { this.remove_OnApplicationReady(value); }
        }

        event IEurekaApplicationEvents_OnSaveProjectEventHandler IEurekaApplicationEvents_Event.OnSaveProject
        {
            add { this.add_OnSaveProject(value); }
            remove { this.remove_OnSaveProject(value); }
        }

        /// <summary>
        /// OnProgress receives both handlers the example adds. Its remove is later called with the
        /// progressBar delegate, so remove_OnProgress is given the same instance that
        /// add_OnProgress received.
        /// </summary>
        event IEurekaApplicationEvents_OnProgressEventHandler IEurekaApplicationEvents_Event.OnProgress
        {
            add { this.add_OnProgress(value); }
            remove { this.remove_OnProgress(value); }
        }

        event IEurekaApplicationEvents_OnPostProcSaveEventHandler IEurekaApplicationEvents_Event.OnPostProcSave
        {
            add { this.add_OnPostProcSave(value); }
            remove { this.remove_OnPostProcSave(value); }
        }

        event IEurekaApplicationEvents_OnControllerFileLoadedEventHandler IEurekaApplicationEvents_Event.OnControllerFileLoaded
        {
            add { this.add_OnControllerFileLoaded(value); }
            remove { this.remove_OnControllerFileLoaded(value); }
        }

        event IEurekaApplicationEvents_OnUserOptionEventHandler IEurekaApplicationEvents_Event.OnUserOption
        {
            add { this.add_OnUserOption(value); }
            remove { this.remove_OnUserOption(value); }
        }

        event IEurekaApplicationEvents_OnSaveBackupEventHandler IEurekaApplicationEvents_Event.OnSaveBackup
        {
            add { this.add_OnSaveBackup(value); }
            remove { this.remove_OnSaveBackup(value); }
        }

        event IEurekaApplicationEvents_OnLogMessageEventHandler IEurekaApplicationEvents_Event.OnLogMessage
        {
            add { this.add_OnLogMessage(value); }
            remove { this.remove_OnLogMessage(value); }
        }

        /// <summary>
        /// OnExportReport carries the widest handler, with five parameters, but the forwarding does
        /// not depend on how many parameters a handler has.
        /// </summary>
        event IEurekaApplicationEvents_OnExportReportEventHandler IEurekaApplicationEvents_Event.OnExportReport
        {
            add { this.add_OnExportReport(value); }
            remove { this.remove_OnExportReport(value); }
        }

        event IEurekaApplicationEvents_OnAllowFuncEventHandler IEurekaApplicationEvents_Event.OnAllowFunc
        {
            add { this.add_OnAllowFunc(value); }
            remove { this.remove_OnAllowFunc(value); }
        }

        event IEurekaApplicationEvents_OnSimulationTickEventHandler IEurekaApplicationEvents_Event.OnSimulationTick
        {
            add { this.add_OnSimulationTick(value); }
            remove { this.remove_OnSimulationTick(value); }
        }

        event IEurekaApplicationEvents_OnPlayListEventEventHandler IEurekaApplicationEvents_Event.OnPlayListEvent
        {
            add { this.add_OnPlayListEvent(value); }
            remove { this.remove_OnPlayListEvent(value); }
        }

        /// <summary>
        /// OnInitToolBar is the last of the 31 add and remove pairs, one for each method of
        /// IEurekaApplicationEvents.
        /// </summary>
        event IEurekaApplicationEvents_OnInitToolBarEventHandler IEurekaApplicationEvents_Event.OnInitToolBar
        {
            add { this.add_OnInitToolBar(value); }
            remove { this.remove_OnInitToolBar(value); }
        }

        /// <summary>
        /// Unadvises every helper still listed and releases the connection point. Errors are
        /// swallowed, since the host may already be gone when this runs.
        /// </summary>
        ~IEurekaApplicationEvents_EventProvider()
        {
            // lockTaken starts false and becomes true only once the lock is held, so the finally
            // block releases the lock only in that case.
            bool lockTaken = false;
            // An exception escaping a finalizer ends the process, so the whole body sits inside
            // this try.
            try
            {
                // Locking on this provider makes the cleanup wait for, and block, any other code
                // that locks the same object.
                Monitor.Enter(this, ref lockTaken);
                // With no connection point held, nothing is unadvised or released, and the
                // finalizer only takes the lock and gives it back.
                if (this.m_ConnectionPoint != null)
                {
                    // The count is read once, and the loop does not change the list.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // Each list entry is cast to the helper type. An entry of another type
                        // throws InvalidCastException, which the catch below absorbs.
                        IEurekaApplicationEvents_SinkHelper helper = (IEurekaApplicationEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Each helper is unadvised with the cookie it stored in m_dwCookie.
                        // Because the catch sits outside the loop, an exception here leaves the
                        // remaining helpers and the release below undone.
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    // ReleaseComObject drops this wrapper's hold on the connection point at once
                    // instead of leaving it to garbage collection.
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Monitor.Exit on a lock that is not held throws SynchronizationLockException, so
                // Exit runs only when Enter succeeded.
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }
    }
}
