/*
 * Delegate mirroring OnComment; the comment text is marshaled as a BSTR string.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnCommentEventHandler([MarshalAs(UnmanagedType.BStr), In] string Text);
}
