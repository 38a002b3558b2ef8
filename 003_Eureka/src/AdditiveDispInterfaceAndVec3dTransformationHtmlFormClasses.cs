/*
 * Declares managed views of COM automation objects: one dispatch interface with a file-reading
 * call and three creatable classes whose names point to a 3D vector, a transformation and an HTML
 * form. No member here has a managed body; ComImport plus extern InternalCall methods make the
 * runtime hand each call to the registered COM server. Objects cross the boundary as IDispatch
 * pointers and strings as BSTRs. Each DispIdAttribute must equal the id the server gives that
 * member, since dispatch calls are resolved by that number rather than by name or order.
 */
namespace Eureka {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Dispatch-only interface: calls go through IDispatch::Invoke with the member's dispatch id,
    /// so the Guid and the DispIdAttribute values must match the server's type library exactly.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("AB97BFBF-9841-4B00-A146-9D12C70E8C17")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaAdditiveDisp {
        
        /// <summary>
        /// The path is marshalled as a BSTR and the bool the server returns is passed back
        /// unchanged; what counts as failure and what happens on a null or missing path are decided
        /// entirely by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool ReadFromFile([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath);
    }
    
    /// <summary>
    /// Creatable coclass: constructing it with new makes the runtime create the COM object
    /// registered under this Guid. ClassInterfaceType.None means no class interface is generated,
    /// so callers reach members through the interfaces listed after the colon.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("D0E2C64E-AE4B-48A6-A37B-E718C4CBE2F0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class EurekaVec3dClass : IEurekaVec3dDisp, EurekaVec3d {
        
        /// <summary>
        /// Returns nothing, so any effect is on this object's own server-side state; the plane
        /// argument must be an object that can be marshalled as an IDispatch pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ProjectOnPlane([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Plane);
    }
    
    /// <summary>
    /// Creatable coclass wrapping the server's transformation object; most members below either
    /// build the transformation from inputs and report success as a bool, or apply it to vectors
    /// and directions.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("3DAFA060-833F-4065-A62B-EA7B1878DFB2")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class EurekaTransformationClass : IEurekaTransformationDisp, EurekaTransformation {
        
        /// <summary>
        /// Takes the second transformation as an IDispatch pointer and returns nothing, so the
        /// combined result can only show up in this object's state; the order of combination is set
        /// by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Concat([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object T2);
        
        /// <summary>
        /// Parameterless and void: the server changes this object itself, so a caller who still
        /// needs the original transformation has to keep a separate object for it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Inverse();
        
        /// <summary>
        /// Unlike the void members, this returns a vector: the return is marshalled as an interface
        /// pointer and surfaces as EurekaVec3d.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern EurekaVec3d MulVec([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object v);
        
        /// <summary>
        /// Row and column go to the server as plain ints with no managed range check, so valid
        /// index ranges and the handling of out-of-range indices are up to the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetMatrixElem(int row, int col, double val);
        
        /// <summary>
        /// Reads one element back through the same row and column scheme that SetMatrixElem uses
        /// for writing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern double GetMatrixElem(int row, int col);
        
        /// <summary>
        /// The three points go as IDispatch pointers and the bool result comes back unchanged; when
        /// the server reports false, callers should not rely on what state the transformation is
        /// left in.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CreateBy3Points([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object p1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object p2, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object p3);
        
        /// <summary>
        /// The three angles go to the server as plain doubles; this declaration fixes neither their
        /// unit nor their range, and the bool result is passed back as given.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CreateFromXYZAngles(double rx, double ry, double rz);
        
        /// <summary>
        /// Same shape as the other angle builders, but the parameters are ordered z, y, z, so
        /// arguments must be passed in that order and not as x, y, z.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CreateFromZYZAngles(double rz1, double ry, double rz2);
        
        /// <summary>
        /// Parameters run z, y, x, the reverse of CreateFromXYZAngles; swapping the two methods
        /// with the same argument list yields a different call on the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CreateFromZYXAngles(double rz, double ry, double rx);
        
        /// <summary>
        /// Four doubles go to the server in the order given; which of them is the scalar part is
        /// not fixed by this declaration.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CreateFromQuaternion(double q1, double q2, double q3, double q4);
        
        /// <summary>
        /// The mode is passed to the server as a raw int; no value set is declared here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool PickFrame(int mode);
        
        /// <summary>
        /// Declared like MulVec, taking an IDispatch argument and returning an interface-marshalled
        /// EurekaVec3d, but bound to its own dispatch id, so the server can handle directions
        /// differently from vectors.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern EurekaVec3d MulDir([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object dir);
        
        /// <summary>
        /// Takes the direction as three separate components rather than a vector object, so no
        /// IDispatch marshalling is involved.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CreateFromZDir(double i, double j, double k);
        
        /// <summary>
        /// The first three doubles are the direction and the last three the reference, all passed
        /// as separate components; the bool result comes from the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CreateFromZDirAndXRef(double i, double j, double k, double xi, double xj, double xk);
        
        /// <summary>
        /// Angle parameters are ordered z, x, z; the order matters since it differs from the ZYZ
        /// variant only in the middle axis.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CreateFromZXZAngles(double rz1, double rx, double rz2);
    }
    
    /// <summary>
    /// Creatable coclass for the server's form object; the members below handle named parameter
    /// values and the showing and closing of the form.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("7FC779BE-3906-4926-8A3C-3F83753B849C")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class HtmlFormClass : IEurekaHtmlFormDisp, HtmlForm {
        
        /// <summary>
        /// Name and value both go as BSTRs; how a repeated name or a null value is handled is up to
        /// the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetParamValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParamName, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParamValue);
        
        /// <summary>
        /// Returns a BSTR surfaced as a managed string; the result for a name that was never set is
        /// determined by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string GetParamValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParamName);
        
        /// <summary>
        /// Returns the server's int result unchanged; no meaning is assigned to particular values
        /// here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int Show();
        
        /// <summary>
        /// The style value is passed through as a raw int, and the int result, like Show's, comes
        /// back uninterpreted.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int ShowModeless(int style);
        
        /// <summary>
        /// The bool result is passed back as returned by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool Close();
    }
}
