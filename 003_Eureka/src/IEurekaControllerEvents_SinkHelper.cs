/*
 * Turns calls on the IEurekaControllerEvents interface into calls on ordinary .NET delegates. Each
 * interface method reads its matching public delegate field and, if the field is set, invokes it
 * with the same arguments in the same order and unchanged. Listeners subscribe by storing a
 * delegate in one of those fields, so the fields are the only state shared between whatever raises
 * the events and whatever handles them. The internal constructor starts every delegate field at
 * null and the integer field at zero, so every method does nothing until some code assigns a
 * delegate.
 */
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// FHidden hides the type in type library browsers. ClassInterfaceType.None means no class
    /// interface is exposed to COM, so COM callers reach an instance only through
    /// IEurekaControllerEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IEurekaControllerEvents_SinkHelper : IEurekaControllerEvents
    {
        /// <summary>
        /// There are 35 delegate fields, one for each event method below. Each is public and
        /// settable from outside, so subscribing or unsubscribing means assigning or combining a
        /// delegate here. Setting a field back to null silences that one event without affecting
        /// the others.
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
        /// Starts at zero and is public. No method in this class reads or writes it after
        /// construction, so any value it holds comes from code outside the class.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The pattern used by every method: test the field for null, then invoke it. A null field
        /// drops the event silently and the call returns normally. If the field holds a combined
        /// delegate, each subscriber runs in the order it was added. An exception thrown by one
        /// subscriber stops the ones after it and passes back to whatever called this method.
        /// </summary>
        public void OnLineExecuted()
        {
            if (m_OnLineExecutedDelegate != null) m_OnLineExecutedDelegate();
            return;
        }

        public void OnRestart()
        {
            if (m_OnRestartDelegate != null) m_OnRestartDelegate();
            return;
        }

        /// <summary>
        /// KineIndex is typed object and is passed on as the same reference or boxed value, with no
        /// cast or check. Any interpretation of its contents is left to the subscriber.
        /// </summary>
        public void OnToolChanged(object KineIndex)
        {
            if (m_OnToolChangedDelegate != null) m_OnToolChangedDelegate(KineIndex);
            return;
        }

        public void OnActivateLengthCompensation(object OffsetNumber)
        {
            if (m_OnActivateLengthCompensationDelegate != null) m_OnActivateLengthCompensationDelegate(OffsetNumber);
            return;
        }

        public void OnActivateRadiusCompensation(object OffsetNumber)
        {
            if (m_OnActivateRadiusCompensationDelegate != null) m_OnActivateRadiusCompensationDelegate(OffsetNumber);
            return;
        }

        public void OnSpindleChanged(object KineIndex)
        {
            if (m_OnSpindleChangedDelegate != null) m_OnSpindleChangedDelegate(KineIndex);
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

        /// <summary>
        /// InsertText reaches the subscriber exactly as it arrived, so a null or empty value is
        /// passed through rather than filtered out here.
        /// </summary>
        public void OnPostProcInsert(object InsertText)
        {
            if (m_OnPostProcInsertDelegate != null) m_OnPostProcInsertDelegate(InsertText);
            return;
        }

        public void OnEnd()
        {
            if (m_OnEndDelegate != null) m_OnEndDelegate();
            return;
        }

        /// <summary>
        /// The three file-path events below all forward an object FilePath untouched. Whether it is
        /// a string is decided by the caller and the subscriber, not by this class.
        /// </summary>
        public void OnPostProcFileSaved(object FilePath)
        {
            if (m_OnPostProcFileSavedDelegate != null) m_OnPostProcFileSavedDelegate(FilePath);
            return;
        }

        public void OnPostProcStartSavingOutput(object FilePath)
        {
            if (m_OnPostProcStartSavingOutputDelegate != null) m_OnPostProcStartSavingOutputDelegate(FilePath);
            return;
        }

        public void OnPostProcEndSavingOutput(object FilePath)
        {
            if (m_OnPostProcEndSavingOutputDelegate != null) m_OnPostProcEndSavingOutputDelegate(FilePath);
            return;
        }

        /// <summary>
        /// Example: OnCoolingChanged(true, mode) with the field null returns with no effect. With
        /// two handlers combined into the field, both receive true and the same mode reference,
        /// first-added first.
        /// </summary>
        public void OnCoolingChanged(bool bOn, object CoolingMode)
        {
            if (m_OnCoolingChangedDelegate != null) m_OnCoolingChangedDelegate(bOn, CoolingMode);
            return;
        }

        public void OnCallSub()
        {
            if (m_OnCallSubDelegate != null) m_OnCallSubDelegate();
            return;
        }

        /// <summary>
        /// NewFeedrate stays an object while Units is already a string. Both go to the delegate as
        /// received, including a null Units.
        /// </summary>
        public void OnFeedrateChanged(object NewFeedrate, string Units)
        {
            if (m_OnFeedrateChangedDelegate != null) m_OnFeedrateChangedDelegate(NewFeedrate, Units);
            return;
        }

        public void OnPostProcGohome()
        {
            if (m_OnPostProcGohomeDelegate != null) m_OnPostProcGohomeDelegate();
            return;
        }

        /// <summary>
        /// Text comes before Type in both the interface signature and the delegate call. Swapping
        /// them in either place would hand each value to the wrong parameter without any compile
        /// error, because both are typed object.
        /// </summary>
        public void OnPostProcPPrint(object Text, object Type)
        {
            if (m_OnPostProcPPrintDelegate != null) m_OnPostProcPPrintDelegate(Text, Type);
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

        /// <summary>
        /// The line argument is forwarded as an object reference. A subscriber that changes a
        /// mutable object passed here changes it for the caller as well.
        /// </summary>
        public void OnParseLine(object line)
        {
            if (m_OnParseLineDelegate != null) m_OnParseLineDelegate(line);
            return;
        }

        public void OnPostProcProbe(object Type, object Params)
        {
            if (m_OnPostProcProbeDelegate != null) m_OnPostProcProbeDelegate(Type, Params);
            return;
        }

        public void OnPostProcTorch(bool bOn, object Params)
        {
            if (m_OnPostProcTorchDelegate != null) m_OnPostProcTorchDelegate(bOn, Params);
            return;
        }

        /// <summary>
        /// Both frame-index events take an int, so the index is copied by value. A subscriber
        /// cannot change the caller's copy.
        /// </summary>
        public void OnCurrentRobotObjectFrameChanged(int ObjectFrameIndex)
        {
            if (m_OnCurrentRobotObjectFrameChangedDelegate != null) m_OnCurrentRobotObjectFrameChangedDelegate(ObjectFrameIndex);
            return;
        }

        public void OnCurrentRobotToolFrameChanged(int ToolFrameIndex)
        {
            if (m_OnCurrentRobotToolFrameChangedDelegate != null) m_OnCurrentRobotToolFrameChangedDelegate(ToolFrameIndex);
            return;
        }

        public void OnPostProcWaveling(bool bOn, object Params)
        {
            if (m_OnPostProcWavelingDelegate != null) m_OnPostProcWavelingDelegate(bOn, Params);
            return;
        }

        /// <summary>
        /// OnBeginSequence and OnEndSequence share the same signature but use separate fields. A
        /// handler attached to one never receives the other event.
        /// </summary>
        public void OnBeginSequence(string Name, object Params)
        {
            if (m_OnBeginSequenceDelegate != null) m_OnBeginSequenceDelegate(Name, Params);
            return;
        }

        public void OnEndSequence(string Name, object Params)
        {
            if (m_OnEndSequenceDelegate != null) m_OnEndSequenceDelegate(Name, Params);
            return;
        }

        public void OnPostProcTrans(object T)
        {
            if (m_OnPostProcTransDelegate != null) m_OnPostProcTransDelegate(T);
            return;
        }

        /// <summary>
        /// Text is a string and is forwarded as is. A null or empty comment still reaches the
        /// subscriber.
        /// </summary>
        public void OnComment(string Text)
        {
            if (m_OnCommentDelegate != null) m_OnCommentDelegate(Text);
            return;
        }

        public void OnNozzleChanged(object KineIndex)
        {
            if (m_OnNozzleChangedDelegate != null) m_OnNozzleChangedDelegate(KineIndex);
            return;
        }

        /// <summary>
        /// Argument order is Activate, T, Params, and the delegate call keeps that order.
        /// </summary>
        public void OnPostProcTlcor(bool Activate, object T, object Params)
        {
            if (m_OnPostProcTlcorDelegate != null) m_OnPostProcTlcorDelegate(Activate, T, Params);
            return;
        }

        /// <summary>
        /// Side is a plain int passed through without any range check. Any value the caller
        /// supplies, including a negative one, reaches the subscriber.
        /// </summary>
        public void OnPostProcCutcom(bool Activate, int Side, object Params)
        {
            if (m_OnPostProcCutcomDelegate != null) m_OnPostProcCutcomDelegate(Activate, Side, Params);
            return;
        }

        /// <summary>
        /// Example: OnPostProcDelay(1, 2, 0.5) calls the delegate with 1, 2 and 0.5. The values are
        /// not converted or validated here, so a zero or negative Value passes straight through.
        /// </summary>
        public void OnPostProcDelay(int DelayType, int Unit, double Value)
        {
            if (m_OnPostProcDelayDelegate != null) m_OnPostProcDelayDelegate(DelayType, Unit, Value);
            return;
        }

        /// <summary>
        /// Index is passed by value and T by reference, matching the interface signature.
        /// </summary>
        public void OnPostProcCsys(int Index, object T)
        {
            if (m_OnPostProcCsysDelegate != null) m_OnPostProcCsysDelegate(Index, T);
            return;
        }

        /// <summary>
        /// Internal, so only code in this assembly can create an instance. Outside code can still
        /// assign the public fields of an instance it is given.
        /// </summary>
        internal IEurekaControllerEvents_SinkHelper()
        {
            // Every field is set explicitly so that a new instance begins with no subscribers and
            // a zero integer. That is why each event method is a no-op until a delegate is
            // assigned.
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
