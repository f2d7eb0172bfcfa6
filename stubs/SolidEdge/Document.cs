// Stand-in for the CAD host: its documents, kept as plain text files, one record a line with
// fields separated by "|" (numbers invariant, lengths in metres, "\n" for a line break in a text):
//   Unsaved                                   a new document not yet saved (no path)
//   Comments|text
//   Variable|name|value
//   Dimension|name|value|display type|tolerance symbol|upper tolerance|lower tolerance
//   Sheet|width|height|size option|background name                    (drafts)
//   Layer|name|shown                     ActiveLayer|name                (drafts)
//   TextBox|layer|x|y|width|height|text size|font|text                   (drafts)
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using SolidEdgeFrameworkSupport;

namespace SolidEdgeFramework
{
    public abstract class Document
    {
        internal readonly List<object> Items = new List<object>();
        string fullName = "";

        public Application Application { get; internal set; }
        public string FullName => fullName;
        public string Path => fullName == "" ? "" : System.IO.Path.GetDirectoryName(fullName);
        public string Name { get; private set; }
        public Variables Variables => new Variables(this);
        public UnitsOfMeasure UnitsOfMeasure { get; } = new UnitsOfMeasure();
        public SummaryInfo SummaryInfo { get; } = new SummaryInfo();
        public HighlightSets HighlightSets { get; } = new HighlightSets();

        public void Save() => File.WriteAllText(fullName, Serialize());

        // The document becomes the file written (exports are written in the same format).
        public void SaveAs(string NewName)
        {
            SaveCopyAs(NewName);
            SetName(NewName);
        }

        public void SaveCopyAs(string NewName) => File.WriteAllText(NewName, Serialize());

        // Unsaved changes are saved first, as answering the host's save prompt with yes would.
        public void Close()
        {
            if (fullName != "" && (!File.Exists(fullName) || File.ReadAllText(fullName) != Serialize())) Save();
            Application.open.Remove(this);
        }

        void SetName(string file)
        {
            fullName = System.IO.Path.GetFullPath(file);
            Name = System.IO.Path.GetFileName(file);
        }

        internal static string NameOf(object item) =>
            item is Dimension d ? d.VariableTableName : ((variable)item).Name;

        internal static string Num(double value) => value.ToString("R", CultureInfo.InvariantCulture);
        internal static double Num(string text) => double.Parse(text, CultureInfo.InvariantCulture);

        internal static Document Load(string file, Application app)
        {
            // Only a ".dft" name gives a draft, and every other name loads as a part, so an
            // assembly or sheet metal file also becomes a PartDocument here, unlike Solid Edge,
            // which opens each as its own document type.
            Document doc = file.EndsWith(".dft", StringComparison.OrdinalIgnoreCase)
                ? new SolidEdgeDraft.DraftDocument() : (Document)new SolidEdgePart.PartDocument();
            doc.Application = app;
            doc.SetName(file);
            foreach (string line in File.ReadAllLines(file))
            {
                string[] f = line.Split('|').Select(s => s.Replace("\\n", "\n")).ToArray();
                switch (f[0])
                {
                    case "Unsaved": doc.fullName = ""; break;
                    case "Comments": doc.SummaryInfo.Comments = f[1]; break;
                    case "Variable": doc.Items.Add(new variable { Name = f[1], Value = Num(f[2]) }); break;
                    case "Dimension":
                        doc.Items.Add(new Dimension
                        {
                            VariableTableName = f[1], Value = Num(f[2]), DisplayType = (DimDispTypeConstants)int.Parse(f[3]),
                            PrimaryToleranceSymbol = f[4], PrimaryUpperTolerance = f[5], PrimaryLowerTolerance = f[6]
                        });
                        break;
                    default: doc.Read(f); break;
                }
            }
            return doc;
        }

        protected virtual void Read(string[] f) { }

        protected virtual void Write(StringBuilder text) { }

        internal string Serialize()
        {
            var text = new StringBuilder();
            Action<string[]> record = f => text.AppendLine(string.Join("|", f.Select(s => (s ?? "").Replace("\n", "\\n"))));
            record(new[] { "Comments", SummaryInfo.Comments });
            foreach (object item in Items)
            {
                if (item is Dimension d)
                    record(new[] { "Dimension", d.VariableTableName, Num(d.Value), ((int)d.DisplayType).ToString(), d.PrimaryToleranceSymbol, d.PrimaryUpperTolerance, d.PrimaryLowerTolerance });
                else
                    record(new[] { "Variable", ((variable)item).Name, Num(((variable)item).Value) });
            }
            Write(text);
            return text.ToString();
        }
    }
}

namespace SolidEdgePart
{
    /// <summary>
    /// A part adds nothing to the base document here: it holds only comments, variables and
    /// dimensions, unlike a Solid Edge part, which also holds its model.
    /// </summary>
    public class PartDocument : SolidEdgeFramework.Document { }
}
