/*
 * Declares a COM-imported library class whose two members create CAM operations and return them as
 * CamOperation interface wrappers. Both members take a required name followed by optional VARIANT
 * arguments, and the second version also requires a LocaleName.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// CamOperationsLibraryClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("C282FEEC-23B2-453D-8381-65143DEC7920")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class CamOperationsLibraryClass : IEurekaCamOperationsLibraryDisp, CamOperationsLibrary {
        
        /// <summary>
        /// Name is a required BSTR. The five object parameters marked Optional are marshalled as
        /// VARIANTs. A C# caller may leave them out, and an omitted object argument of this kind is
        /// passed as Type.Missing, which the COM side receives as a missing-parameter VARIANT.
        /// Arguments are matched by position, so naming them avoids shifting, for example, an icon
        /// path into HtmlFile.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CamOperation AddOperation(
                            [MarshalAs(UnmanagedType.BStr)] string Name, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object TypeName, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object HtmlFile, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object OutputTemplateFile, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object IconFile, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object ImageFile);
        
        /// <summary>
        /// This version is the same as AddOperation except that a second required BSTR, LocaleName,
        /// comes before the optional VARIANTs. Positional callers must therefore supply it before
        /// TypeName.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CamOperation AddOperation2(
                            [MarshalAs(UnmanagedType.BStr)] string Name, 
                            [MarshalAs(UnmanagedType.BStr)] string LocaleName, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object TypeName, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object HtmlFile, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object OutputTemplateFile, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object IconFile, 
                            [
                            Optional()] [MarshalAs(UnmanagedType.Struct)] object ImageFile);
    }
}
