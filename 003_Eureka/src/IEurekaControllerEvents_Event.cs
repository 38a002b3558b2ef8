/*
 * The controller's IEurekaControllerEvents_Event interface: one event for each method of
 * IEurekaControllerEvents, subscribed through IEurekaControllerEvents_EventProvider.
 */
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// ComEventInterface tells the runtime that subscribing to these events on the controller's COM
    /// object goes through IEurekaControllerEvents_EventProvider, which it creates and hands that
    /// object; IEurekaControllerEvents is the source interface whose connection point the provider
    /// looks up.
    /// </summary>
    [ComEventInterface(typeof(IEurekaControllerEvents), typeof(IEurekaControllerEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface IEurekaControllerEvents_Event
    {
        /// <summary>
        /// The 35 events here must stay in step with the provider, which implements each with add
        /// and remove accessors, and with the matching m_...Delegate field of
        /// IEurekaControllerEvents_SinkHelper that those accessors set and read; adding or renaming
        /// an event here means changing both, or the provider no longer builds.
        /// </summary>
        event IEurekaControllerEvents_OnLineExecutedEventHandler OnLineExecuted;
        event IEurekaControllerEvents_OnRestartEventHandler OnRestart;
        event IEurekaControllerEvents_OnToolChangedEventHandler OnToolChanged;
        event IEurekaControllerEvents_OnActivateLengthCompensationEventHandler OnActivateLengthCompensation;
        event IEurekaControllerEvents_OnActivateRadiusCompensationEventHandler OnActivateRadiusCompensation;
        event IEurekaControllerEvents_OnSpindleChangedEventHandler OnSpindleChanged;
        event IEurekaControllerEvents_OnPostProcBeginFileEventHandler OnPostProcBeginFile;
        event IEurekaControllerEvents_OnPostProcEndFileEventHandler OnPostProcEndFile;
        event IEurekaControllerEvents_OnPostProcInsertEventHandler OnPostProcInsert;
        event IEurekaControllerEvents_OnEndEventHandler OnEnd;
        event IEurekaControllerEvents_OnPostProcFileSavedEventHandler OnPostProcFileSaved;
        event IEurekaControllerEvents_OnPostProcStartSavingOutputEventHandler OnPostProcStartSavingOutput;
        event IEurekaControllerEvents_OnPostProcEndSavingOutputEventHandler OnPostProcEndSavingOutput;
        event IEurekaControllerEvents_OnCoolingChangedEventHandler OnCoolingChanged;
        event IEurekaControllerEvents_OnCallSubEventHandler OnCallSub;
        event IEurekaControllerEvents_OnFeedrateChangedEventHandler OnFeedrateChanged;
        event IEurekaControllerEvents_OnPostProcGohomeEventHandler OnPostProcGohome;
        event IEurekaControllerEvents_OnPostProcPPrintEventHandler OnPostProcPPrint;
        event IEurekaControllerEvents_OnPostProcBreakEventHandler OnPostProcBreak;
        event IEurekaControllerEvents_OnPostProcBeforeSaveOutputEventHandler OnPostProcBeforeSaveOutput;
        event IEurekaControllerEvents_OnParseLineEventHandler OnParseLine;
        event IEurekaControllerEvents_OnPostProcProbeEventHandler OnPostProcProbe;
        event IEurekaControllerEvents_OnPostProcTorchEventHandler OnPostProcTorch;
        event IEurekaControllerEvents_OnCurrentRobotObjectFrameChangedEventHandler OnCurrentRobotObjectFrameChanged;
        event IEurekaControllerEvents_OnCurrentRobotToolFrameChangedEventHandler OnCurrentRobotToolFrameChanged;
        event IEurekaControllerEvents_OnPostProcWavelingEventHandler OnPostProcWaveling;
        event IEurekaControllerEvents_OnBeginSequenceEventHandler OnBeginSequence;
        event IEurekaControllerEvents_OnEndSequenceEventHandler OnEndSequence;
        event IEurekaControllerEvents_OnPostProcTransEventHandler OnPostProcTrans;
        event IEurekaControllerEvents_OnCommentEventHandler OnComment;
        event IEurekaControllerEvents_OnNozzleChangedEventHandler OnNozzleChanged;
        event IEurekaControllerEvents_OnPostProcTlcorEventHandler OnPostProcTlcor;
        event IEurekaControllerEvents_OnPostProcCutcomEventHandler OnPostProcCutcom;
        event IEurekaControllerEvents_OnPostProcDelayEventHandler OnPostProcDelay;
        /// <summary>
        /// The order of these declarations has no effect on subscription: the provider pairs each
        /// event with its helper field by name, not by position.
        /// </summary>
        event IEurekaControllerEvents_OnPostProcCsysEventHandler OnPostProcCsys;
    }
}
