/*
 * Wraps a COM coclass so managed code can create it and call its native file-reading method.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// With ComImport, this Guid is the class ID used to create the native object.
    /// </summary>
    [Guid("AB97BFBE-9841-4B00-A146-9D12C70E8C17")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class AdditiveClass : IEurekaAdditiveDisp, Additive
    {
        /// <summary>
        /// PreserveSig returns the native result as is instead of turning a failing HRESULT into an
        /// exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x2)]
        public virtual extern bool ReadFromFile([MarshalAs(UnmanagedType.BStr)] string FilePath);
    }
}
