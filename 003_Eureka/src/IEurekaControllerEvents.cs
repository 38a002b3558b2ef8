/*
 * Declares the event interface through which the host reports controller activity to .NET code:
 * executed and parsed lines, restarts, tool, spindle, nozzle and cooling changes, sequence
 * boundaries, comments and a set of post-processing steps. It is a dispatch-only interface, so
 * calls reach a sink through IDispatch and are matched to members by DispId, not by declaration
 * order. The 35 members use DispIds 1 through 35, each exactly once. Every member returns void, so
 * a handler has no way to pass a value back through the call.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with InterfaceIsIDispatch means no vtable layout is bound here. The Guid is the
    /// identity COM uses for this interface, so changing it cuts the declaration off from the
    /// host's interface.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("F7A0B791-C060-41A6-B3D1-6FA70FC2A4CE")]
    public interface IEurekaControllerEvents
    {
        /// <summary>
        /// Members are listed out of numeric order, which is harmless for a dispatch interface. A
        /// new member must take an unused DispId; its position in the list does not set it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(20)]
        void OnPostProcBeforeSaveOutput();
        /// <summary>
        /// UnmanagedType.Struct on an object parameter marshals it as a VARIANT. The handler
        /// receives a boxed value whose runtime type is whatever the host stored, so it must be
        /// tested before conversion.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnActivateRadiusCompensation([In, MarshalAs(UnmanagedType.Struct)] object OffsetNumber);
        /// <summary>
        /// Shares its parameter shape with OnBeginSequence under DispId 27, so one handler method
        /// can serve both through their two delegates.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(28)]
        void OnEndSequence([MarshalAs(UnmanagedType.BStr), In] string Name, [MarshalAs(UnmanagedType.IDispatch), In] object Params);
        /// <summary>
        /// Name arrives as a BSTR converted to string. Params arrives as an IDispatch pointer typed
        /// only as object, so its members are reached by late binding or a cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(27)]
        void OnBeginSequence([MarshalAs(UnmanagedType.BStr), In] string Name, [MarshalAs(UnmanagedType.IDispatch), In] object Params);
        /// <summary>
        /// Takes the same VARIANT-marshaled OffsetNumber as the radius member under DispId 5.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        void OnActivateLengthCompensation([In, MarshalAs(UnmanagedType.Struct)] object OffsetNumber);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnRestart();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        void OnPostProcEndFile();
        /// <summary>
        /// FilePath is an untyped VARIANT here and under DispIds 11 and 12, not a BSTR. A handler
        /// has to check that it holds a string before using it as a path.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(13)]
        void OnPostProcEndSavingOutput([In, MarshalAs(UnmanagedType.Struct)] object FilePath);
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnPostProcInsert([In, MarshalAs(UnmanagedType.Struct)] object InsertText);
        [DispId(21), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnParseLine([In, MarshalAs(UnmanagedType.IDispatch)] object line);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(17)]
        void OnPostProcGohome();
        /// <summary>
        /// Both Text and Type are untyped VARIANTs, unlike OnComment under DispId 30, whose text
        /// comes as a typed BSTR string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(18)]
        void OnPostProcPPrint([In, MarshalAs(UnmanagedType.Struct)] object Text, [In, MarshalAs(UnmanagedType.Struct)] object Type);
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnPostProcBeginFile();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(12)]
        void OnPostProcStartSavingOutput([In, MarshalAs(UnmanagedType.Struct)] object FilePath);
        /// <summary>
        /// Only the object parameter carries MarshalAs. Activate and Side use the default
        /// marshaling for bool and int, so the handler gets them already typed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(33)]
        void OnPostProcCutcom(bool Activate, int Side, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(29)]
        void OnPostProcTrans([In, MarshalAs(UnmanagedType.IDispatch)] object T);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        void OnCallSub();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(11)]
        void OnPostProcFileSaved([In, MarshalAs(UnmanagedType.Struct)] object FilePath);
        /// <summary>
        /// NewFeedrate is an untyped VARIANT, while Units is a separate BSTR. Code that converts
        /// feedrates has to read both, because the number alone carries no unit.
        /// </summary>
        [DispId(16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnFeedrateChanged([In, MarshalAs(UnmanagedType.Struct)] object NewFeedrate, [In, MarshalAs(UnmanagedType.BStr)] string Units);
        /// <summary>
        /// The frame index arrives as a plain int, as it does for the object-frame member under
        /// DispId 24.
        /// </summary>
        [DispId(25), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnCurrentRobotToolFrameChanged(int ToolFrameIndex);
        [DispId(32), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnPostProcTlcor(bool Activate, [In, MarshalAs(UnmanagedType.IDispatch)] object T, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(30)]
        void OnComment([In, MarshalAs(UnmanagedType.BStr)] string Text);
        /// <summary>
        /// Carries no arguments, so a handler receives only the notification itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void OnLineExecuted();
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnSpindleChanged([In, MarshalAs(UnmanagedType.Struct)] object KineIndex);
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnEnd();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(26)]
        void OnPostProcWaveling(bool bOn, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
        /// <summary>
        /// DelayType, Unit and Value arrive as int, int and double, so none of them needs VARIANT
        /// unpacking.
        /// </summary>
        [DispId(34), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnPostProcDelay(int DelayType, int Unit, double Value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(19)]
        void OnPostProcBreak();
        /// <summary>
        /// Type is an untyped VARIANT, while Params is an IDispatch object, so the two need
        /// different handling in a sink.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(22)]
        void OnPostProcProbe([In, MarshalAs(UnmanagedType.Struct)] object Type, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
        [DispId(23), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnPostProcTorch(bool bOn, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnToolChanged([In, MarshalAs(UnmanagedType.Struct)] object KineIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(31)]
        void OnNozzleChanged([In, MarshalAs(UnmanagedType.Struct)] object KineIndex);
        /// <summary>
        /// Index is a plain int and T an IDispatch object, matching the T parameter of the members
        /// under DispIds 29 and 32.
        /// </summary>
        [DispId(35), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnPostProcCsys(int Index, [In, MarshalAs(UnmanagedType.IDispatch)] object T);
        [DispId(24), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnCurrentRobotObjectFrameChanged(int ObjectFrameIndex);
        /// <summary>
        /// CoolingMode is an untyped VARIANT that comes alongside the bool flag rather than in its
        /// place.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        void OnCoolingChanged(bool bOn, [In, MarshalAs(UnmanagedType.Struct)] object CoolingMode);
    }
}
