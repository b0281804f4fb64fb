// Stands in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine): ReportDocument/ReportClass with their
// report objects, sections, formula fields and subreports; export renders the data tables and text objects to a plain PDF
// (through PDFsharp) or a plain Excel sheet (SpreadsheetML).
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : IDisposable
    {
        public ReportDefinition ReportDefinition { get; } = new ReportDefinition();
        public DataDefinition DataDefinition { get; } = new DataDefinition();
        readonly Dictionary<string, ReportDocument> subreports = new Dictionary<string, ReportDocument>(StringComparer.OrdinalIgnoreCase);
        internal readonly List<DataTable> Tables = new List<DataTable>();
        public string Name { get; set; }

        public ReportDocument() { Name = GetType().Name; }

        public void SetDataSource(DataSet dataSet)
        {
            Tables.Clear();
            foreach (DataTable t in dataSet.Tables) Tables.Add(t);
        }
        public void SetDataSource(DataTable dataTable) { Tables.Clear(); Tables.Add(dataTable); }

        /// <summary>Data is read when SetDataSource is given it; nothing else to read.</summary>
        public void ReadRecords() { }

        public ReportDocument OpenSubreport(string subreportName)
        {
            ReportDocument r;
            if (!subreports.TryGetValue(subreportName, out r)) throw new ArgumentException("Invalid subreport name: " + subreportName);
            return r;
        }

        /// <summary>
        /// Every format other than Excel comes out as a PDF here, WordForWindows, RichText and
        /// CharacterSeparatedValues included, and Excel comes out as an XML sheet. Crystal Reports
        /// writes each format it is asked for.
        /// </summary>
        public Stream ExportToStream(ExportFormatType formatType)
        {
            var ms = new MemoryStream();
            if (formatType == ExportFormatType.Excel) ExcelWriter.Write(this, ms);
            else PdfRenderer.Write(this, ms);
            ms.Position = 0;
            return ms;
        }

        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            using (var s = ExportToStream(formatType)) using (var f = File.Create(fileName)) s.CopyTo(f);
        }

        /// <summary>No printer here: the pages are rendered (so a broken report still fails) and dropped.</summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            using (ExportToStream(ExportFormatType.PortableDocFormat)) { }
        }

        internal IEnumerable<ReportDocument> Subreports => subreports.Values;

        // Declarations used by the report classes: comma-separated names.
        protected void DeclareText(string names) { foreach (var n in Split(names)) ReportDefinition.ReportObjects.Add(new TextObject(n)); }
        protected void DeclarePictures(string names) { foreach (var n in Split(names)) ReportDefinition.ReportObjects.Add(new PictureObject(n)); }
        protected void DeclareFormulas(string names) { foreach (var n in Split(names)) DataDefinition.FormulaFields.Add(new FormulaFieldDefinition(n)); }
        protected void DeclareSubreports(string names) { foreach (var n in Split(names)) subreports[n] = new ReportDocument { Name = n }; }
        protected Section DeclareSection(string name)
        {
            var s = new Section(name);
            ReportDefinition.Sections.Add(s);
            return s;
        }
        static IEnumerable<string> Split(string names)
        {
            foreach (var n in names.Split(',')) if (n.Trim().Length > 0) yield return n.Trim();
        }

        /// <summary>
        /// Close releases nothing in this stub, and Dispose only calls it. Crystal Reports' Close
        /// unloads the report and frees its engine resources.
        /// </summary>
        public virtual void Close() { }
        public void Dispose() { Close(); }
    }

    /// <summary>Base of every generated report class.</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName => Name + ".rpt";
    }

    public class ReportDefinition
    {
        public ReportObjects ReportObjects { get; } = new ReportObjects();
        public Sections Sections { get; } = new Sections();
    }

    public class DataDefinition
    {
        public FormulaFieldDefinitions FormulaFields { get; } = new FormulaFieldDefinitions();
    }

    public abstract class NamedList<T> : IEnumerable<T> where T : class
    {
        readonly List<T> items = new List<T>();
        protected abstract string NameOf(T item);
        internal void Add(T item) { items.Add(item); }
        public int Count => items.Count;
        public T this[int index] => items[index];
        public T this[string name]
        {
            get
            {
                foreach (var i in items) if (string.Equals(NameOf(i), name, StringComparison.OrdinalIgnoreCase)) return i;
                throw new ArgumentException("Invalid index: " + name);
            }
        }
        public IEnumerator<T> GetEnumerator() => items.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class ReportObjects : NamedList<ReportObject> { protected override string NameOf(ReportObject o) => o.Name; }
    public class Sections : NamedList<Section> { protected override string NameOf(Section s) => s.Name; }
    public class FormulaFieldDefinitions : NamedList<FormulaFieldDefinition> { protected override string NameOf(FormulaFieldDefinition f) => f.Name; }

    public abstract class ReportObject
    {
        protected ReportObject(string name) { Name = name; }
        public string Name { get; }
        public int Left { get; set; }
        public int Top { get; set; }
        public int Width { get; set; } = 2880;
        public int Height { get; set; } = 1440;
        public ObjectFormat ObjectFormat { get; } = new ObjectFormat();
    }

    public class TextObject : ReportObject
    {
        public TextObject(string name) : base(name) { }
        public string Text { get; set; } = "";
    }

    public class PictureObject : ReportObject
    {
        public PictureObject(string name) : base(name) { }
    }

    public class ObjectFormat
    {
        public bool EnableCanGrow { get; set; }
        public bool EnableSuppress { get; set; }
    }

    public class Section
    {
        public Section(string name) { Name = name; }
        public string Name { get; }
        public SectionFormat SectionFormat { get; } = new SectionFormat();
    }

    public class SectionFormat
    {
        public bool EnableSuppress { get; set; }
    }

    public class FormulaFieldDefinition
    {
        public FormulaFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        public string FormulaName => "{@" + Name + "}";
        /// <summary>The formula text; a quoted file path makes the linked picture show that image.</summary>
        public string Text { get; set; } = "";
    }

    public class EngineException : Exception { public EngineException(string m) : base(m) { } }
}

namespace CrystalDecisions.Shared
{
    public enum ExportFormatType { NoFormat = 0, CrystalReport = 1, RichText = 2, WordForWindows = 3, Excel = 4, PortableDocFormat = 5, HTML32 = 6, HTML40 = 7, ExcelRecord = 8, Text = 9, CharacterSeparatedValues = 10, TabSeperatedText = 11, EditableRTF = 12, Xml = 13, RPTR = 14, ExcelWorkbook = 15 }
}

namespace CrystalDecisions.ReportSource
{
    /// <summary>Only named by Imports lines.</summary>
    internal static class ReportSourceNamespace { }
}
