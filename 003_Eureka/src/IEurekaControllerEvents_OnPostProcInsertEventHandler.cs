/*
 * Delegate mirroring OnPostProcInsert; InsertText is a VARIANT, so check its type first.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcInsertEventHandler([In, MarshalAs(UnmanagedType.Struct)] object InsertText);
}
