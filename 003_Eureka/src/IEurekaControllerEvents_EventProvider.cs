/*
 * The controller's counterpart of IEurekaApplicationEvents_EventProvider: turns the controller's
 * connection point into the events of IEurekaControllerEvents_Event. Every subscription advises its
 * own IEurekaControllerEvents_SinkHelper, which carries one handler and its cookie; removing a
 * handler unadvises the first helper holding an equal one, and after the last helper the connection
 * point is released, so a later subscription looks it up again. All of it runs under the lock of
 * this instance.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace Eureka
{
    /// <summary>
    /// Implementing the event interface gives every event its own add and remove accessors, which
    /// all funnel into Add and Remove; IDisposable lets a caller run the finalizer's cleanup early.
    /// </summary>
    internal sealed class IEurekaControllerEvents_EventProvider : IEurekaControllerEvents_Event, IDisposable
    {
        /// <summary>
        /// Only a weak reference to the controller's object is held, so the provider does not keep
        /// it alive; Target is read only when Init looks up the connection point.
        /// </summary>
        private WeakReference m_wkConnectionPointContainer;
        /// <summary>
        /// One helper per live subscription; null until the first Add and again after the last
        /// Remove, and Remove treats null as nothing subscribed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means not connected: Add runs Init whenever it finds this null, and the last Remove
        /// resets it to null.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// RCWObj must support IConnectionPointContainer; the cast queries the COM object for it
        /// and throws InvalidCastException if it does not.
        /// </summary>
        public IEurekaControllerEvents_EventProvider(object RCWObj)
        {
            // trackResurrection false: the reference is cleared as soon as the object becomes
            // unreachable, not after it is finalized.
            this.m_wkConnectionPointContainer = new WeakReference((IConnectionPointContainer) RCWObj, false);
        }

        /// <summary>
        /// Called only from Add while m_ConnectionPoint is null, and at those times the list is
        /// null too, so the new list never throws away live helpers.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            // FindConnectionPoint takes the interface id by ref, hence the local copy of the
            // source interface's GUID.
            Guid guid = typeof(IEurekaControllerEvents).GUID;
            ((IConnectionPointContainer) this.m_wkConnectionPointContainer.Target).FindConnectionPoint(ref guid, out ppCP);
            this.m_ConnectionPoint = ppCP;
            // A fresh list, since the connection point and the list are always set and cleared
            // together.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Advises a new helper on which setHandler has stored one handler.
        /// </summary>
        private void Add(Action<IEurekaControllerEvents_SinkHelper> setHandler)
        {
            // Add, Remove and the finalizer all lock this same instance, so advising, unadvising
            // and releasing never interleave.
            lock (this)
            {
                // True on the first subscription and again after the last one was removed and the
                // connection point released.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // Every subscription gets its own helper, even for a handler already added:
                // subscribing the same handler twice advises two helpers and needs two removals.
                IEurekaControllerEvents_SinkHelper item = new IEurekaControllerEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise registers the helper as a sink with the controller and returns the cookie
                // that identifies it; if Advise throws, the helper never reaches the list and no
                // handler is set.
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                // The cookie is what Unadvise needs later to detach exactly this helper.
                item.m_dwCookie = pdwCookie;
                // setHandler writes value into the one delegate field for its event, leaving the
                // helper's other event fields unset.
                setHandler(item);
                // Added only after a successful Advise, so every helper in the list holds a valid
                // cookie.
                this.m_aEventSinkHelpers.Add(item);
            }
        }

        /// <summary>
        /// Unadvises the first helper whose handler (read by getHandler) equals the given one.
        /// </summary>
        private void Remove(Func<IEurekaControllerEvents_SinkHelper, Delegate> getHandler, Delegate handler)
        {
            // Same lock as Add and the finalizer.
            lock (this)
            {
                // Nothing was ever subscribed, or everything was removed; removing is then a
                // no-op.
                if (this.m_aEventSinkHelpers == null)
                {
                    return;
                }
                // count is the size before any removal; the loop breaks right after RemoveAt, so
                // the stale count is never used to index again.
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    // Helpers of every event share this list, so the loop also passes over helpers
                    // that belong to other events.
                    IEurekaControllerEvents_SinkHelper helper = (IEurekaControllerEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    // getHandler reads the same field the add accessor set, so a helper of another
                    // event yields null here. Example: after subscribing OnEnd and then OnComment,
                    // removing the OnComment handler reads m_OnCommentDelegate, finds null on the
                    // first helper and the handler on the second.
                    Delegate current = getHandler(helper);
                    // Delegate equality compares target and method, so a removal with a fresh
                    // delegate for the same method and object still matches; a handler never added
                    // matches nothing and changes nothing.
                    if (current != null && current.Equals(handler))
                    {
                        // Taken out of the list before Unadvise, with the cookie still on the
                        // helper.
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // count is the size before RemoveAt, so count of 1 means the list is now
                        // empty. Example: one helper, count 1, after removal 0, so the connection
                        // point is released.
                        if (count <= 1)
                        {
                            // ReleaseComObject drops this wrapper's reference on the connection
                            // point.
                            Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            // Nulling the connection point and the list together makes the next
                            // Add run Init and look the connection point up again.
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        // Only the first matching helper goes; a handler subscribed twice stays
                        // subscribed once.
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Each accessor pair names one helper field: add stores the new handler into it through
        /// the lambda, and remove reads the same field to find the helper to detach.
        /// </summary>
        public event IEurekaControllerEvents_OnLineExecutedEventHandler OnLineExecuted { add { Add(h => h.m_OnLineExecutedDelegate = value); } remove { Remove(h => h.m_OnLineExecutedDelegate, value); } }
        public event IEurekaControllerEvents_OnRestartEventHandler OnRestart { add { Add(h => h.m_OnRestartDelegate = value); } remove { Remove(h => h.m_OnRestartDelegate, value); } }
        public event IEurekaControllerEvents_OnToolChangedEventHandler OnToolChanged { add { Add(h => h.m_OnToolChangedDelegate = value); } remove { Remove(h => h.m_OnToolChangedDelegate, value); } }
        public event IEurekaControllerEvents_OnActivateLengthCompensationEventHandler OnActivateLengthCompensation { add { Add(h => h.m_OnActivateLengthCompensationDelegate = value); } remove { Remove(h => h.m_OnActivateLengthCompensationDelegate, value); } }
        public event IEurekaControllerEvents_OnActivateRadiusCompensationEventHandler OnActivateRadiusCompensation { add { Add(h => h.m_OnActivateRadiusCompensationDelegate = value); } remove { Remove(h => h.m_OnActivateRadiusCompensationDelegate, value); } }
        public event IEurekaControllerEvents_OnSpindleChangedEventHandler OnSpindleChanged { add { Add(h => h.m_OnSpindleChangedDelegate = value); } remove { Remove(h => h.m_OnSpindleChangedDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcBeginFileEventHandler OnPostProcBeginFile { add { Add(h => h.m_OnPostProcBeginFileDelegate = value); } remove { Remove(h => h.m_OnPostProcBeginFileDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcEndFileEventHandler OnPostProcEndFile { add { Add(h => h.m_OnPostProcEndFileDelegate = value); } remove { Remove(h => h.m_OnPostProcEndFileDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcInsertEventHandler OnPostProcInsert { add { Add(h => h.m_OnPostProcInsertDelegate = value); } remove { Remove(h => h.m_OnPostProcInsertDelegate, value); } }
        public event IEurekaControllerEvents_OnEndEventHandler OnEnd { add { Add(h => h.m_OnEndDelegate = value); } remove { Remove(h => h.m_OnEndDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcFileSavedEventHandler OnPostProcFileSaved { add { Add(h => h.m_OnPostProcFileSavedDelegate = value); } remove { Remove(h => h.m_OnPostProcFileSavedDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcStartSavingOutputEventHandler OnPostProcStartSavingOutput { add { Add(h => h.m_OnPostProcStartSavingOutputDelegate = value); } remove { Remove(h => h.m_OnPostProcStartSavingOutputDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcEndSavingOutputEventHandler OnPostProcEndSavingOutput { add { Add(h => h.m_OnPostProcEndSavingOutputDelegate = value); } remove { Remove(h => h.m_OnPostProcEndSavingOutputDelegate, value); } }
        public event IEurekaControllerEvents_OnCoolingChangedEventHandler OnCoolingChanged { add { Add(h => h.m_OnCoolingChangedDelegate = value); } remove { Remove(h => h.m_OnCoolingChangedDelegate, value); } }
        public event IEurekaControllerEvents_OnCallSubEventHandler OnCallSub { add { Add(h => h.m_OnCallSubDelegate = value); } remove { Remove(h => h.m_OnCallSubDelegate, value); } }
        public event IEurekaControllerEvents_OnFeedrateChangedEventHandler OnFeedrateChanged { add { Add(h => h.m_OnFeedrateChangedDelegate = value); } remove { Remove(h => h.m_OnFeedrateChangedDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcGohomeEventHandler OnPostProcGohome { add { Add(h => h.m_OnPostProcGohomeDelegate = value); } remove { Remove(h => h.m_OnPostProcGohomeDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcPPrintEventHandler OnPostProcPPrint { add { Add(h => h.m_OnPostProcPPrintDelegate = value); } remove { Remove(h => h.m_OnPostProcPPrintDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcBreakEventHandler OnPostProcBreak { add { Add(h => h.m_OnPostProcBreakDelegate = value); } remove { Remove(h => h.m_OnPostProcBreakDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcBeforeSaveOutputEventHandler OnPostProcBeforeSaveOutput { add { Add(h => h.m_OnPostProcBeforeSaveOutputDelegate = value); } remove { Remove(h => h.m_OnPostProcBeforeSaveOutputDelegate, value); } }
        public event IEurekaControllerEvents_OnParseLineEventHandler OnParseLine { add { Add(h => h.m_OnParseLineDelegate = value); } remove { Remove(h => h.m_OnParseLineDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcProbeEventHandler OnPostProcProbe { add { Add(h => h.m_OnPostProcProbeDelegate = value); } remove { Remove(h => h.m_OnPostProcProbeDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcTorchEventHandler OnPostProcTorch { add { Add(h => h.m_OnPostProcTorchDelegate = value); } remove { Remove(h => h.m_OnPostProcTorchDelegate, value); } }
        public event IEurekaControllerEvents_OnCurrentRobotObjectFrameChangedEventHandler OnCurrentRobotObjectFrameChanged { add { Add(h => h.m_OnCurrentRobotObjectFrameChangedDelegate = value); } remove { Remove(h => h.m_OnCurrentRobotObjectFrameChangedDelegate, value); } }
        public event IEurekaControllerEvents_OnCurrentRobotToolFrameChangedEventHandler OnCurrentRobotToolFrameChanged { add { Add(h => h.m_OnCurrentRobotToolFrameChangedDelegate = value); } remove { Remove(h => h.m_OnCurrentRobotToolFrameChangedDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcWavelingEventHandler OnPostProcWaveling { add { Add(h => h.m_OnPostProcWavelingDelegate = value); } remove { Remove(h => h.m_OnPostProcWavelingDelegate, value); } }
        public event IEurekaControllerEvents_OnBeginSequenceEventHandler OnBeginSequence { add { Add(h => h.m_OnBeginSequenceDelegate = value); } remove { Remove(h => h.m_OnBeginSequenceDelegate, value); } }
        public event IEurekaControllerEvents_OnEndSequenceEventHandler OnEndSequence { add { Add(h => h.m_OnEndSequenceDelegate = value); } remove { Remove(h => h.m_OnEndSequenceDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcTransEventHandler OnPostProcTrans { add { Add(h => h.m_OnPostProcTransDelegate = value); } remove { Remove(h => h.m_OnPostProcTransDelegate, value); } }
        public event IEurekaControllerEvents_OnCommentEventHandler OnComment { add { Add(h => h.m_OnCommentDelegate = value); } remove { Remove(h => h.m_OnCommentDelegate, value); } }
        public event IEurekaControllerEvents_OnNozzleChangedEventHandler OnNozzleChanged { add { Add(h => h.m_OnNozzleChangedDelegate = value); } remove { Remove(h => h.m_OnNozzleChangedDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcTlcorEventHandler OnPostProcTlcor { add { Add(h => h.m_OnPostProcTlcorDelegate = value); } remove { Remove(h => h.m_OnPostProcTlcorDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcCutcomEventHandler OnPostProcCutcom { add { Add(h => h.m_OnPostProcCutcomDelegate = value); } remove { Remove(h => h.m_OnPostProcCutcomDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcDelayEventHandler OnPostProcDelay { add { Add(h => h.m_OnPostProcDelayDelegate = value); } remove { Remove(h => h.m_OnPostProcDelayDelegate, value); } }
        public event IEurekaControllerEvents_OnPostProcCsysEventHandler OnPostProcCsys { add { Add(h => h.m_OnPostProcCsysDelegate = value); } remove { Remove(h => h.m_OnPostProcCsysDelegate, value); } }

        /// <summary>
        /// Invoking Object.Finalize through reflection dispatches to this class's destructor, so
        /// Dispose runs the same unadvise-and-release code the finalizer would.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            // Stops the garbage collector from running the destructor again after Dispose has
            // already run it.
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Undoes whatever subscriptions remain: unadvises each helper still in the list, then
        /// releases the connection point.
        /// </summary>
        ~IEurekaControllerEvents_EventProvider()
        {
            // Any exception is swallowed, for example from a COM object that has already gone
            // away; an exception escaping a finalizer would end the process.
            try
            {
                lock (this)
                {
                    // Null means nothing is subscribed, or the last Remove already unadvised and
                    // released everything.
                    if (this.m_ConnectionPoint != null)
                    {
                        // The list is non-null here because it is set and cleared together with
                        // m_ConnectionPoint.
                        foreach (IEurekaControllerEvents_SinkHelper helper in this.m_aEventSinkHelpers)
                        {
                            // Uses the cookie stored at Advise to detach each helper still in the
                            // list.
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        }
                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    }
                }
            }
            catch (Exception)
            {
            }
        }
    }
}
