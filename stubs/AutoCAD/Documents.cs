// Stand-in for AutoCAD's documents collection, which 007's IAcadDocuments describes: AutoCAD itself
// is not rebuilt. Documents are only named; nothing is drawn.
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using AutoCAD;

namespace AutoCADStandIn
{
	public class Document : AcadDocument
	{
		public string Name { get; }

		public Document(string name)
		{
			Name = name;
		}
	}

	public class Documents : IAcadDocuments
	{
		private readonly List<Document> open = new List<Document>();

		// A new document, named after the template, or Drawing1.dwg, Drawing2.dwg and so on.
		public AcadDocument Add(object TemplateName)
		{
			var template = TemplateName as string;
			var document = new Document(string.IsNullOrEmpty(template)
				? "Drawing" + (open.Count(d => d.Name.StartsWith("Drawing")) + 1) + ".dwg"
				: Path.ChangeExtension(Path.GetFileName(template), ".dwg"));
			open.Add(document);
			return document;
		}

		// A document by its position (from 0) or by its name.
		public AcadDocument Item(object Index)
		{
			return Index is string name ? open.First(d => d.Name == name) : open[System.Convert.ToInt32(Index)];
		}

		public IEnumerator GetEnumerator()
		{
			return open.GetEnumerator();
		}
	}
}
