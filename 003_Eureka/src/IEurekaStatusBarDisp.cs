/*
 * Declares one late-bound COM dispatch interface with a single four-integer call; the runtime
 * supplies its body and routes the call through IDispatch by DispId.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("275415E9-BAB7-4313-AFAA-7E67AE975B51"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaStatusBarDisp
    {
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetProgress(int Pos, int Range, int bkColor, int barColor);
    }
}
