using System.Runtime.InteropServices;
namespace AutoCAD
{
	/// <summary>
	/// Embedded COM interop type for a drawing, as IAcadDocuments returns it; nothing calls
	/// its members, so none are declared.
	/// </summary>
	[ComImport, TypeIdentifier, Guid("211362EE-3F1D-48B5-BED4-CB3E91C96296")]
	public interface AcadDocument
	{
	}
}
