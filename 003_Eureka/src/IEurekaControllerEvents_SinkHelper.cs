using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Reflection.Emit;
using System.Security.Permissions;
using System.Runtime.Remoting.Proxies;

namespace Eureka
{
    /// <summary>
    /// Sink object handed to the COM connection point so the controller can call back into managed
    /// code. It implements the event interface itself and forwards each callback to the matching
    /// delegate field. Hidden from type library browsers and given no class interface, so COM
    /// clients see only the event interface.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IEurekaControllerEvents_SinkHelper : IEurekaControllerEvents
    {
        /// <summary>
        /// One delegate field per event. A null field means no handler is attached, and the
        /// matching callback then does nothing. The fields are public so the code that adds and
        /// removes handlers can combine and strip delegates on them directly.
        /// </summary>
        public IEurekaControllerEvents_OnLineExecutedEventHandler m_OnLineExecutedDelegate;
        public IEurekaControllerEvents_OnRestartEventHandler m_OnRestartDelegate;
        public IEurekaControllerEvents_OnToolChangedEventHandler m_OnToolChangedDelegate;
        public IEurekaControllerEvents_OnActivateLengthCompensationEventHandler m_OnActivateLengthCompensationDelegate;
        public IEurekaControllerEvents_OnActivateRadiusCompensationEventHandler m_OnActivateRadiusCompensationDelegate;
        public IEurekaControllerEvents_OnSpindleChangedEventHandler m_OnSpindleChangedDelegate;
        public IEurekaControllerEvents_OnPostProcBeginFileEventHandler m_OnPostProcBeginFileDelegate;
        public IEurekaControllerEvents_OnPostProcEndFileEventHandler m_OnPostProcEndFileDelegate;
        public IEurekaControllerEvents_OnPostProcInsertEventHandler m_OnPostProcInsertDelegate;
        public IEurekaControllerEvents_OnEndEventHandler m_OnEndDelegate;
        public IEurekaControllerEvents_OnPostProcFileSavedEventHandler m_OnPostProcFileSavedDelegate;
        public IEurekaControllerEvents_OnPostProcStartSavingOutputEventHandler m_OnPostProcStartSavingOutputDelegate;
        public IEurekaControllerEvents_OnPostProcEndSavingOutputEventHandler m_OnPostProcEndSavingOutputDelegate;
        public IEurekaControllerEvents_OnCoolingChangedEventHandler m_OnCoolingChangedDelegate;
        public IEurekaControllerEvents_OnCallSubEventHandler m_OnCallSubDelegate;
        public IEurekaControllerEvents_OnFeedrateChangedEventHandler m_OnFeedrateChangedDelegate;
        public IEurekaControllerEvents_OnPostProcGohomeEventHandler m_OnPostProcGohomeDelegate;
        public IEurekaControllerEvents_OnPostProcPPrintEventHandler m_OnPostProcPPrintDelegate;
        public IEurekaControllerEvents_OnPostProcBreakEventHandler m_OnPostProcBreakDelegate;
        public IEurekaControllerEvents_OnPostProcBeforeSaveOutputEventHandler m_OnPostProcBeforeSaveOutputDelegate;
        public IEurekaControllerEvents_OnParseLineEventHandler m_OnParseLineDelegate;
        public IEurekaControllerEvents_OnPostProcProbeEventHandler m_OnPostProcProbeDelegate;
        public IEurekaControllerEvents_OnPostProcTorchEventHandler m_OnPostProcTorchDelegate;
        public IEurekaControllerEvents_OnCurrentRobotObjectFrameChangedEventHandler m_OnCurrentRobotObjectFrameChangedDelegate;
        public IEurekaControllerEvents_OnCurrentRobotToolFrameChangedEventHandler m_OnCurrentRobotToolFrameChangedDelegate;
        public IEurekaControllerEvents_OnPostProcWavelingEventHandler m_OnPostProcWavelingDelegate;
        public IEurekaControllerEvents_OnBeginSequenceEventHandler m_OnBeginSequenceDelegate;
        public IEurekaControllerEvents_OnEndSequenceEventHandler m_OnEndSequenceDelegate;
        public IEurekaControllerEvents_OnPostProcTransEventHandler m_OnPostProcTransDelegate;
        public IEurekaControllerEvents_OnCommentEventHandler m_OnCommentDelegate;
        public IEurekaControllerEvents_OnNozzleChangedEventHandler m_OnNozzleChangedDelegate;
        public IEurekaControllerEvents_OnPostProcTlcorEventHandler m_OnPostProcTlcorDelegate;
        public IEurekaControllerEvents_OnPostProcCutcomEventHandler m_OnPostProcCutcomDelegate;
        public IEurekaControllerEvents_OnPostProcDelayEventHandler m_OnPostProcDelayDelegate;
        public IEurekaControllerEvents_OnPostProcCsysEventHandler m_OnPostProcCsysDelegate;
        /// <summary>
        /// Holds the connection-point cookie for this sink. The constructor sets it to zero, and it
        /// must keep the value returned when the sink was advised so the same connection can be
        /// unadvised later.
        /// </summary>
        public int m_dwCookie;

        public void OnLineExecuted()
        {
            // The null check is needed because the controller may raise any event whether or not a
            // handler is attached, and invoking a null delegate would throw back across the COM
            // boundary. The field is read twice, so a handler removed on another thread between
            // the check and the call could still leave it null at invocation.
            if (m_OnLineExecutedDelegate != null) m_OnLineExecutedDelegate();
            return;
        }

        public void OnRestart()
        {
            if (m_OnRestartDelegate != null) m_OnRestartDelegate();
            return;
        }

        /// <summary>
        /// Parameters typed object come across COM as variants, so handlers receive whatever boxed
        /// value or COM object the controller supplies, unchanged.
        /// </summary>
        public void OnToolChanged(object a)
        {
            if (m_OnToolChangedDelegate != null) m_OnToolChangedDelegate(a);
            return;
        }

        public void OnActivateLengthCompensation(object a)
        {
            if (m_OnActivateLengthCompensationDelegate != null) m_OnActivateLengthCompensationDelegate(a);
            return;
        }

        public void OnActivateRadiusCompensation(object a)
        {
            if (m_OnActivateRadiusCompensationDelegate != null) m_OnActivateRadiusCompensationDelegate(a);
            return;
        }

        public void OnSpindleChanged(object a)
        {
            if (m_OnSpindleChangedDelegate != null) m_OnSpindleChangedDelegate(a);
            return;
        }

        public void OnPostProcBeginFile()
        {
            if (m_OnPostProcBeginFileDelegate != null) m_OnPostProcBeginFileDelegate();
            return;
        }

        public void OnPostProcEndFile()
        {
            if (m_OnPostProcEndFileDelegate != null) m_OnPostProcEndFileDelegate();
            return;
        }

        public void OnPostProcInsert(object a)
        {
            if (m_OnPostProcInsertDelegate != null) m_OnPostProcInsertDelegate(a);
            return;
        }

        public void OnEnd()
        {
            if (m_OnEndDelegate != null) m_OnEndDelegate();
            return;
        }

        public void OnPostProcFileSaved(object a)
        {
            if (m_OnPostProcFileSavedDelegate != null) m_OnPostProcFileSavedDelegate(a);
            return;
        }

        public void OnPostProcStartSavingOutput(object a)
        {
            if (m_OnPostProcStartSavingOutputDelegate != null) m_OnPostProcStartSavingOutputDelegate(a);
            return;
        }

        public void OnPostProcEndSavingOutput(object a)
        {
            if (m_OnPostProcEndSavingOutputDelegate != null) m_OnPostProcEndSavingOutputDelegate(a);
            return;
        }

        /// <summary>
        /// Each handler receives the arguments in the same order the controller passes them. The
        /// bool comes first and the object second, and the delegate signature must keep that order.
        /// </summary>
        public void OnCoolingChanged(bool a, object b)
        {
            if (m_OnCoolingChangedDelegate != null) m_OnCoolingChangedDelegate(a, b);
            return;
        }

        public void OnCallSub()
        {
            if (m_OnCallSubDelegate != null) m_OnCallSubDelegate();
            return;
        }

        /// <summary>
        /// Mixed object and string arguments are forwarded as they are; the string may be null if
        /// the controller sends none.
        /// </summary>
        public void OnFeedrateChanged(object a, string b)
        {
            if (m_OnFeedrateChangedDelegate != null) m_OnFeedrateChangedDelegate(a, b);
            return;
        }

        public void OnPostProcGohome()
        {
            if (m_OnPostProcGohomeDelegate != null) m_OnPostProcGohomeDelegate();
            return;
        }

        /// <summary>
        /// Forwarded with both arguments unchanged and in the order received.
        /// </summary>
        public void OnPostProcPPrint(object a, object b)
        {
            if (m_OnPostProcPPrintDelegate != null) m_OnPostProcPPrintDelegate(a, b);
            return;
        }

        public void OnPostProcBreak()
        {
            if (m_OnPostProcBreakDelegate != null) m_OnPostProcBreakDelegate();
            return;
        }

        public void OnPostProcBeforeSaveOutput()
        {
            if (m_OnPostProcBeforeSaveOutputDelegate != null) m_OnPostProcBeforeSaveOutputDelegate();
            return;
        }

        public void OnParseLine(object a)
        {
            if (m_OnParseLineDelegate != null) m_OnParseLineDelegate(a);
            return;
        }

        public void OnPostProcProbe(object a, object b)
        {
            if (m_OnPostProcProbeDelegate != null) m_OnPostProcProbeDelegate(a, b);
            return;
        }

        public void OnPostProcTorch(bool a, object b)
        {
            if (m_OnPostProcTorchDelegate != null) m_OnPostProcTorchDelegate(a, b);
            return;
        }

        /// <summary>
        /// The int argument is passed through without any range check.
        /// </summary>
        public void OnCurrentRobotObjectFrameChanged(int a)
        {
            if (m_OnCurrentRobotObjectFrameChangedDelegate != null) m_OnCurrentRobotObjectFrameChangedDelegate(a);
            return;
        }

        public void OnCurrentRobotToolFrameChanged(int a)
        {
            if (m_OnCurrentRobotToolFrameChangedDelegate != null) m_OnCurrentRobotToolFrameChangedDelegate(a);
            return;
        }

        public void OnPostProcWaveling(bool a, object b)
        {
            if (m_OnPostProcWavelingDelegate != null) m_OnPostProcWavelingDelegate(a, b);
            return;
        }

        public void OnBeginSequence(string a, object b)
        {
            if (m_OnBeginSequenceDelegate != null) m_OnBeginSequenceDelegate(a, b);
            return;
        }

        public void OnEndSequence(string a, object b)
        {
            if (m_OnEndSequenceDelegate != null) m_OnEndSequenceDelegate(a, b);
            return;
        }

        public void OnPostProcTrans(object a)
        {
            if (m_OnPostProcTransDelegate != null) m_OnPostProcTransDelegate(a);
            return;
        }

        public void OnComment(string a)
        {
            if (m_OnCommentDelegate != null) m_OnCommentDelegate(a);
            return;
        }

        public void OnNozzleChanged(object a)
        {
            if (m_OnNozzleChangedDelegate != null) m_OnNozzleChangedDelegate(a);
            return;
        }

        /// <summary>
        /// Three arguments are forwarded in order: the bool first, then the two objects.
        /// </summary>
        public void OnPostProcTlcor(bool a, object b, object c)
        {
            if (m_OnPostProcTlcorDelegate != null) m_OnPostProcTlcorDelegate(a, b, c);
            return;
        }

        /// <summary>
        /// The bool, then the int, then the object are forwarded in order.
        /// </summary>
        public void OnPostProcCutcom(bool a, int b, object c)
        {
            if (m_OnPostProcCutcomDelegate != null) m_OnPostProcCutcomDelegate(a, b, c);
            return;
        }

        /// <summary>
        /// Both ints and the double are passed through exactly as received, with no conversion or
        /// validation.
        /// </summary>
        public void OnPostProcDelay(int a, int b, double c)
        {
            if (m_OnPostProcDelayDelegate != null) m_OnPostProcDelayDelegate(a, b, c);
            return;
        }

        /// <summary>
        /// The int comes first and the object second, forwarded in that order.
        /// </summary>
        public void OnPostProcCsys(int a, object b)
        {
            if (m_OnPostProcCsysDelegate != null) m_OnPostProcCsysDelegate(a, b);
            return;
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink. Every handler starts
        /// unattached and the cookie starts at zero until the sink is connected.
        /// </summary>
        internal IEurekaControllerEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnLineExecutedDelegate = null;
            m_OnRestartDelegate = null;
            m_OnToolChangedDelegate = null;
            m_OnActivateLengthCompensationDelegate = null;
            m_OnActivateRadiusCompensationDelegate = null;
            m_OnSpindleChangedDelegate = null;
            m_OnPostProcBeginFileDelegate = null;
            m_OnPostProcEndFileDelegate = null;
            m_OnPostProcInsertDelegate = null;
            m_OnEndDelegate = null;
            m_OnPostProcFileSavedDelegate = null;
            m_OnPostProcStartSavingOutputDelegate = null;
            m_OnPostProcEndSavingOutputDelegate = null;
            m_OnCoolingChangedDelegate = null;
            m_OnCallSubDelegate = null;
            m_OnFeedrateChangedDelegate = null;
            m_OnPostProcGohomeDelegate = null;
            m_OnPostProcPPrintDelegate = null;
            m_OnPostProcBreakDelegate = null;
            m_OnPostProcBeforeSaveOutputDelegate = null;
            m_OnParseLineDelegate = null;
            m_OnPostProcProbeDelegate = null;
            m_OnPostProcTorchDelegate = null;
            m_OnCurrentRobotObjectFrameChangedDelegate = null;
            m_OnCurrentRobotToolFrameChangedDelegate = null;
            m_OnPostProcWavelingDelegate = null;
            m_OnBeginSequenceDelegate = null;
            m_OnEndSequenceDelegate = null;
            m_OnPostProcTransDelegate = null;
            m_OnCommentDelegate = null;
            m_OnNozzleChangedDelegate = null;
            m_OnPostProcTlcorDelegate = null;
            m_OnPostProcCutcomDelegate = null;
            m_OnPostProcDelayDelegate = null;
            m_OnPostProcCsysDelegate = null;
        }
    }
}
