/*
 * Wraps a creatable COM class so managed code can run shape comparisons and level operations; each
 * extern method only forwards its call to the COM object, which does all the work.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka;

/// <summary>
/// The Guid is the class ID the runtime activates on new, and ClassInterfaceType.None means only
/// the two listed interfaces are exposed, with no generated class interface.
/// </summary>
[ClassInterface(ClassInterfaceType.None)]
[ComImport]
[Guid("50758C34-357D-4C96-B2AE-5FE69710F4C8")]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
public class MachinedStockVsDesignModelComparisonClass : IEurekaMachinedStockVsDesignModelComparisonDisp, MachinedStockVsDesignModelComparison {
    /// <summary>
    /// PreserveSig keeps the native return value as declared, so the bool comes straight from the
    /// server; both shapes cross as interface pointers and Options as a VARIANT that callers may
    /// leave out.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(1)]
    public virtual extern bool CompareColoringStock([MarshalAs(UnmanagedType.Interface)] Shape DesignModelShape, [MarshalAs(UnmanagedType.Interface)] Shape StockShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Options);

    [DispId(2)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool CompareColoringDesignModel([MarshalAs(UnmanagedType.Interface)] Shape DesignModelShape, [MarshalAs(UnmanagedType.Interface)] Shape StockShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Options);

    [DispId(3)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool ExportLevels(double Min, double Max, [MarshalAs(UnmanagedType.BStr)] string FilePath, [Optional, MarshalAs(UnmanagedType.Struct)] object Options);

    /// <summary>
    /// Returns an int from the server, unlike ExportLevels, which takes the same Min and Max but
    /// yields a bool.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(4)]
    public virtual extern int CheckLevels(double Min, double Max, [Optional, MarshalAs(UnmanagedType.Struct)] object Options);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(5)]
    public virtual extern void Exit();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(6)]
    public virtual extern bool LoadLevels([MarshalAs(UnmanagedType.BStr)] string LibraryItem);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(7)]
    public virtual extern void CreateLevels(int Positive, int Negative, double Step);

    [DispId(8)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool CompareColoringCrossSection([MarshalAs(UnmanagedType.Interface)] Shape DesignModelShape, [MarshalAs(UnmanagedType.Interface)] Shape StockShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Options);

    /// <summary>
    /// DispId 10 is the identifier late-bound IDispatch callers use to reach this method, so it has
    /// to match the server's type library.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(10)]
    public virtual extern bool Compare([MarshalAs(UnmanagedType.Interface)] Shape DesignModelShape, [MarshalAs(UnmanagedType.Interface)] Shape StockShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Options);
}
