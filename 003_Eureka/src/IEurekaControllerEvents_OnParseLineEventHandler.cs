/*
 * Delegate mirroring OnParseLine; the line is passed as an IDispatch object.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnParseLineEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object line);
}
