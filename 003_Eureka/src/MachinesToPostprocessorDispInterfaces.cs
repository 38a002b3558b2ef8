/*
 * Declares late-bound COM views of a host application's objects: its machine list, plane and point
 * geometry, stock-versus-design comparison, parameter sets and postprocessor output. Every
 * interface is marked InterfaceIsIDispatch, so each call goes through IDispatch::Invoke using the
 * member's DispId rather than a vtable slot. Member order and omitted members therefore do not
 * matter, but each DispId and Guid must equal the server's. Casting a returned IDispatch object to
 * one of these interfaces queries that object for the interface Guid, and the cast fails if the
 * object does not expose it.
 */
namespace Eureka
{
   using System;
   using System.Runtime.CompilerServices;
   using System.Runtime.InteropServices;


   [ComImport, Guid("A8537592-88E7-4386-A9F7-49545857EB34"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
   public interface IEurekaMachinesDisp
   {
      /// <summary>
      /// DispId -4 is the standard COM new-enumerator id, and the getter hands the enumerator back
      /// as a raw IUnknown that the caller has to query for an enumeration interface itself.
      /// </summary>
      [DispId(-4)]
      object _NewEnum
      {
         [DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
         [return: MarshalAs(UnmanagedType.IUnknown)]
         get;
         [DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
         [param: MarshalAs(UnmanagedType.IUnknown)]
         set;
      }
      /// <summary>
      /// Count is a 16-bit short, so it travels as a two-byte VARIANT integer and widens implicitly
      /// when compared with int indexes.
      /// </summary>
      [DispId(1)]
      short Count
      {
         [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
         get;
         [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
         set;
      }
   
      /// <summary>
      /// Index is sent as a VARIANT, so a number or a string can be passed and the server decides
      /// which it accepts. The result comes back as plain IDispatch and needs a cast to a typed
      /// interface.
      /// </summary>
      [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      [return: MarshalAs(UnmanagedType.IDispatch)]
      object Item([MarshalAs(UnmanagedType.Struct)] object Index);
   }

   /// <summary>
   /// Only two plane members are declared, and DispIds 3 and 4 must match the server even though
   /// lower ids are absent here.
   /// </summary>
   [ComImport, Guid("63DF3E8E-6B84-471F-A23D-56A57BE8A22A"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
   public interface IEurekaPlaneDisp
   {
      /// <summary>
      /// The three points are passed as IDispatch, so any dispatch object the server accepts as a
      /// point can be supplied, such as one returned by the points collection's Item.
      /// </summary>
      [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      bool CreateBy3Points(
         [MarshalAs(UnmanagedType.IDispatch)] object p1, 
         [MarshalAs(UnmanagedType.IDispatch)] object p2, 
         [MarshalAs(UnmanagedType.IDispatch)] object p3);
      [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void Transform([MarshalAs(UnmanagedType.IDispatch)] object T);
   }

   /// <summary>
   /// Declares only indexed lookup, with the same DispId 2 and VARIANT index as the machines
   /// collection.
   /// </summary>
   [ComImport, Guid("D1073D7E-FC87-4544-9BD6-6CE3B91B4B54"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
   public interface IEurekaPointsDisp
   {
   
      [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      [return: MarshalAs(UnmanagedType.IDispatch)]
      object Item([MarshalAs(UnmanagedType.Struct)] object Index);
   }

   /// <summary>
   /// The comparison calls take the design shape first and the stock shape second. Swapping them
   /// still compiles, since both are Shape, but sends each shape in the other's role.
   /// </summary>
   [ComImport, Guid("8F9CACFD-CAAE-4E64-AB14-B6FC81DD80D6"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
   public interface IEurekaMachinedStockVsDesignModelComparisonDisp
   {
   
      /// <summary>
      /// Options is marked Optional, so a C# caller may omit it and the interop layer then sends a
      /// missing-argument VARIANT in its place.
      /// </summary>
      [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      bool CompareColoringStock(
         [MarshalAs(UnmanagedType.Interface)] Shape DesignModelShape, 
         [MarshalAs(UnmanagedType.Interface)] Shape StockShape, 
         [Optional, MarshalAs(UnmanagedType.Struct)] object Options);
   
      [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      bool CompareColoringDesignModel(
         [MarshalAs(UnmanagedType.Interface)] Shape DesignModelShape, 
         [MarshalAs(UnmanagedType.Interface)] Shape StockShape, 
         [Optional, MarshalAs(UnmanagedType.Struct)] object Options);
   
      [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      bool ExportLevels(
         double Min, 
         double Max, 
         [MarshalAs(UnmanagedType.BStr)] string FilePath, 
         [Optional, MarshalAs(UnmanagedType.Struct)] object Options);
   
      [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      int CheckLevels(
         double Min, 
         double Max, 
         [Optional, MarshalAs(UnmanagedType.Struct)] object Options);
   
      [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void Exit();
   
      [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      bool LoadLevels([MarshalAs(UnmanagedType.BStr)] string LibraryItem);
   
      [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void CreateLevels(int Positive, int Negative, double Step);
   
      [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      bool CompareColoringCrossSection(
         [MarshalAs(UnmanagedType.Interface)] Shape DesignModelShape, 
         [MarshalAs(UnmanagedType.Interface)] Shape StockShape,
         [Optional, MarshalAs(UnmanagedType.Struct)] object Options);
   
      /// <summary>
      /// DispId 9 is skipped, so Compare sits at 10. Renumbering it would make Invoke call a
      /// different member on the server, or none.
      /// </summary>
      [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      bool Compare(
         [MarshalAs(UnmanagedType.Interface)] Shape DesignModelShape, 
         [MarshalAs(UnmanagedType.Interface)] Shape StockShape, 
         [Optional, MarshalAs(UnmanagedType.Struct)] object Options);
   }


   /// <summary>
   /// Declares only option handling for a single parameter, and its DispIds start at 13.
   /// </summary>
   [ComImport, Guid("17BA04B8-C690-42C3-AB2A-1FEE2D195CFD"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
   public interface IEurekaParameterDisp
   {

      [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void AddOption([MarshalAs(UnmanagedType.BStr)] string Option);

      [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void RemoveAllOptions();
   }


   /// <summary>
   /// Item here names its key parameter Item and marshals it as a VARIANT. The entry is returned as
   /// IDispatch, which can be cast to the single-parameter interface above when the server exposes
   /// it.
   /// </summary>
   [ComImport, Guid("17BA04B5-C690-42C3-AB2A-1FEE2D195CFD"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
   public interface IEurekaParametersDisp
   {

      [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      [return: MarshalAs(UnmanagedType.IDispatch)]
      object Item([MarshalAs(UnmanagedType.Struct)] object Item);
   
      /// <summary>
      /// DefaultValue is a VARIANT, so a boxed primitive or a string can be passed; the new entry
      /// comes back as IDispatch.
      /// </summary>
      [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      [return: MarshalAs(UnmanagedType.IDispatch)]
      object Add([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct)] object DefaultValue);
   
      [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void Remove([MarshalAs(UnmanagedType.Struct)] object Item);
   
      [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void RemoveAll();
   
      /// <summary>
      /// Unlike the other returns, Clone is marshaled as a typed interface pointer, so the runtime
      /// wraps it as Parameters without a separate cast.
      /// </summary>
      [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      [return: MarshalAs(UnmanagedType.Interface)]
      Parameters Clone();
   
      /// <summary>
      /// The two bool arguments are sent as VARIANT_BOOL values, and the int arguments and result
      /// pass through unchanged.
      /// </summary>
      [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      int OpenDialog([MarshalAs(UnmanagedType.BStr)] string Title, bool ShowDescriptionArea, bool AllowEdit, int Options);
   
      [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      [return: MarshalAs(UnmanagedType.IDispatch)]
      object AddFilePathParam([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct)] object DefaultValue);
   
      /// <summary>
      /// The returned BSTR is converted by the marshaller into a managed string.
      /// </summary>
      [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      [return: MarshalAs(UnmanagedType.BStr)]
      string WriteXml();
   
      [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      bool ReadFromFile([MarshalAs(UnmanagedType.BStr)] string FilePath, int flags);
   }


   [ComImport, Guid("F7A0B79A-C060-41A6-B3D1-6FA70FC2A4CE"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
   public interface IEurekaPostprocessorDisp
   {

      [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void AddProgramLine([MarshalAs(UnmanagedType.BStr)] string line);
   
      /// <summary>
      /// NewValue is marshaled as a VARIANT, so the boxed .NET type of the argument decides the
      /// VARIANT type the server sees. GetParameter converts the stored VARIANT back into a boxed
      /// .NET value.
      /// </summary>
      [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void SetParameter([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct)] object NewValue);
   
      [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      [return: MarshalAs(UnmanagedType.Struct)]
      object GetParameter([MarshalAs(UnmanagedType.BStr)] string Name);
   
      /// <summary>
      /// Both arguments go as BSTRs, with the section name first and the line second.
      /// </summary>
      [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void AddLineInSection([MarshalAs(UnmanagedType.BStr)] string SectionName, [MarshalAs(UnmanagedType.BStr)] string line);

      [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
      void SplitOutput();
   }
}
