/*
 * COM-imported collection interface: Item looks up a document by an index passed as a VARIANT, and
 * Add takes an optional template argument.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;
namespace AutoCAD
{
	[ComImport, TypeIdentifier, Guid("EC02A736-AE43-11D1-A2E5-0060B06B2D46"), DefaultMember("Item")]
	public interface IAcadDocuments : System.Collections.IEnumerable
	{
		/// <summary>
		/// Dispatch ID 0 makes Item the default member, matching DefaultMember("Item").
		/// </summary>
		[DispId(0)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AcadDocument Item([In][MarshalAs(UnmanagedType.Struct)] object Index);

		[DispId(1610743812)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AcadDocument Add([In][Optional, MarshalAs(UnmanagedType.Struct)] object TemplateName);
	}
}
