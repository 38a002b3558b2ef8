/*
 * Declares the dispatch interface of a server-side transformation. Its members build the
 * transformation from points, angle triples, a quaternion or Z-direction vectors, edit single
 * matrix elements, and apply it to vectors. The Create methods return Booleans, so callers learn
 * the outcome from that value. MulVec and MulDir return EurekaVec3d interfaces wrapped by the
 * runtime. Every call goes through IDispatch by DispId.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Security;

namespace Eureka
{
    [Guid("3b13fa5f-8156-47dc-b97b-09f83f247466")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IEurekaTransformationDisp
    {
        /// <summary>
        /// T2 crosses as an untyped IDispatch pointer, so any COM object compiles as the argument.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Concat(
            [MarshalAs(UnmanagedType.IDispatch)][In] object T2);

        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Inverse();

        /// <summary>
        /// v is untyped on input, while the result is a typed EurekaVec3d interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EurekaVec3d MulVec(
            [MarshalAs(UnmanagedType.IDispatch)][In] object v);

        /// <summary>
        /// row and col are plain integers with no range check on this side; GetMatrixElem uses the
        /// same addressing.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetMatrixElem(int row, int col, double val);

        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        double GetMatrixElem(int row, int col);

        /// <summary>
        /// The three points cross as IDispatch pointers in declaration order, and the Boolean
        /// result is the only outcome reported back.
        /// </summary>
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool CreateBy3Points(
            [MarshalAs(UnmanagedType.IDispatch)][In] object p1,
            [MarshalAs(UnmanagedType.IDispatch)][In] object p2,
            [MarshalAs(UnmanagedType.IDispatch)][In] object p3);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool CreateFromXYZAngles(double rx, double ry, double rz);

        /// <summary>
        /// The three angles are positional, so the ZYZ, ZYX, XYZ and ZXZ variants differ only in
        /// their DispId and argument names.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        bool CreateFromZYZAngles(double rz1, double ry, double rz2);

        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool CreateFromZYXAngles(double rz, double ry, double rx);

        /// <summary>
        /// The four quaternion components are sent in the order q1 to q4.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool CreateFromQuaternion(double q1, double q2, double q3, double q4);

        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool PickFrame(int mode);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(21)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EurekaVec3d MulDir(
            [MarshalAs(UnmanagedType.IDispatch)][In] object dir);

        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool CreateFromZDir(double i, double j, double k);

        /// <summary>
        /// Extends CreateFromZDir with a second direction given as three doubles, sent after the
        /// first three.
        /// </summary>
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool CreateFromZDirAndXRef(double i, double j, double k, double xi, double xj, double xk);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        bool CreateFromZXZAngles(double rz1, double rx, double rz2);
    }
}
