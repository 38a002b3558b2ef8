/*
 * Wraps a creatable COM class for a single shape. None of its methods has a managed body, so each
 * call is marshaled to the COM object created for the Guid below, and the result comes back from
 * there. Strings go over as BSTRs, object arguments marked IDispatch are passed as COM dispatch
 * pointers, and those marked Struct travel as VARIANTs. When a C# caller omits one of the optional
 * object arguments, Type.Missing is passed and arrives as a missing-parameter VARIANT rather than
 * as null. Results such as EurekaVec3d, face and Circle3d are typed interfaces, so they need no
 * cast.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("9A5B4748-EB42-4267-AE99-60EEE8240931")]
	public class ShapeClass : IEurekaShapeDisp, Shape
	{
		/// <summary>
		/// Both arguments are BSTRs, and the format of Options is interpreted only by the COM side.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
		extern public virtual bool Save([MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.BStr)] string Options);
		/// <summary>
		/// Hilight (DispId 9) and Highlight (DispId 32) share a signature but are separate dispatch
		/// entries, so the name used fixes which one is called.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
		extern public virtual void Hilight(int Type);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
		extern public virtual bool IsStock();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
		extern public virtual void OpenAssembleDialog();
		/// <summary>
		/// GetVertex, GetFace and GetCircleBy3Points all take the same optional Message and csys
		/// pair, so a caller can pass none, one or both.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)][return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual EurekaVec3d GetVertex([MarshalAs(UnmanagedType.Struct), Optional] object Message, [MarshalAs(UnmanagedType.Struct), Optional] object csys);
		/// <summary>
		/// The 18 doubles are three x, y, z points p1 to p3 followed by three points r1 to r3. They
		/// are passed positionally, so any reordering here changes what the COM side receives.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(16)]
		extern public virtual bool AlignBy3Points(double p1x, double p1y, double p1z, double p2x, double p2y, double p2z, double p3x, double p3y, double p3z, double r1x, double r1y, double r1z, double r2x, double r2y, double r2z, double r3x, double r3y, double r3z);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(18)][return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual Parameter GetParameter([MarshalAs(UnmanagedType.BStr)] string Name);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(19)][return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual face GetFace([MarshalAs(UnmanagedType.Struct), Optional] object Message, [MarshalAs(UnmanagedType.Struct), Optional] object csys);
		/// <summary>
		/// The six dispatch arguments follow the same grouping as AlignBy3Points: a1 to a3 first,
		/// then b1 to b3.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
		extern public virtual bool AlignBy3Planes([MarshalAs(UnmanagedType.IDispatch)] object a1, [MarshalAs(UnmanagedType.IDispatch)] object a2, [MarshalAs(UnmanagedType.IDispatch)] object a3, [MarshalAs(UnmanagedType.IDispatch)] object b1, [MarshalAs(UnmanagedType.IDispatch)] object b2, [MarshalAs(UnmanagedType.IDispatch)] object b3);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(21)][return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual Circle3d GetCircleBy3Points([MarshalAs(UnmanagedType.Struct), Optional] object Message, [MarshalAs(UnmanagedType.Struct), Optional] object csys);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(22)]
		extern public virtual void SetSlice([MarshalAs(UnmanagedType.IDispatch)] object Plane, [MarshalAs(UnmanagedType.Struct), Optional] object Settings);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(23)]
		extern public virtual void Compare([MarshalAs(UnmanagedType.IDispatch)] object pOtherShape, [MarshalAs(UnmanagedType.Struct), Optional] object reserved);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(24)]
		extern public virtual void AttachToNode([MarshalAs(UnmanagedType.IDispatch)] object pNode, bool bLocal);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(25)]
		extern public virtual void AttachToNodeAndSetPose([MarshalAs(UnmanagedType.IDispatch)] object pNode, [MarshalAs(UnmanagedType.IDispatch)] object pPose);
		/// <summary>
		/// Both transforms and the option set are typed interfaces, so each argument must be an
		/// object implementing EurekaTransformation or Parameters.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(26)]
		extern public virtual bool Export([MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.Interface)] EurekaTransformation Transform, [MarshalAs(UnmanagedType.Interface)] EurekaTransformation ReferenceCoordinateSystem, [MarshalAs(UnmanagedType.Interface)] Parameters Options);
		/// <summary>
		/// The ray's start and direction are EurekaVec3d interfaces, and the picked point comes
		/// back as the same type.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(27)][return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual EurekaVec3d PickPointByRay([MarshalAs(UnmanagedType.Interface)] EurekaVec3d RayStart, [MarshalAs(UnmanagedType.Interface)] EurekaVec3d RayDir);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(28)]
		extern public virtual void Rebuild();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(30)]
		extern public virtual void AddCoordinateSystem([MarshalAs(UnmanagedType.Interface)] EurekaTransformation Transform);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(31)]
		extern public virtual void RemoveAllCoordinateSystems();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(32)]
		extern public virtual void Highlight(int Type);
		/// <summary>
		/// The parameter is the Shape interface, which ShapeClass implements, so another ShapeClass
		/// instance can be passed directly.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(33)]
		extern public virtual bool CollisionWithShape([MarshalAs(UnmanagedType.Interface)] Shape ShapeToCheck);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(34)]
		extern public virtual void SetScale(double Scale);
	}
}
