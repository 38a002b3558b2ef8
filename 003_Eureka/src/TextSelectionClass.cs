/*
 * Wraps a creatable COM text selection, and each method forwards to the COM object created for the
 * Guid. Positions and line indices are plain ints. GetLineStartPos and GetLineEndPos return int
 * positions of the same type GotoPos takes, so a line's bounds can be fetched and then moved to.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[ClassInterface(ClassInterfaceType.None), ComImport, Guid("CFFACC10-ADCE-4F5A-9F65-E2B2D4A24B0C"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class TextSelectionClass : IEurekaTextSelectionDisp, TextSelection
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
		extern public virtual void GotoPos(int iPos);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
		extern public virtual void GotoLine(int iLine);
		/// <summary>
		/// The text is marshaled as a BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
		extern public virtual void Insert([MarshalAs(UnmanagedType.BStr)] string Text);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
		extern public virtual void SelectAll();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
		extern public virtual void Delete();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
		extern public virtual int GetLineStartPos(int LineIndex);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
		extern public virtual int GetLineEndPos(int LineIndex);
	}
}
