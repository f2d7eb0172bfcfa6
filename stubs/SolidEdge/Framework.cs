// Stand-in for the CAD host (SolidEdgeFramework namespace): no CAD system, only the types and
// members the tools use. The host runs when SOLIDEDGE_DOCUMENT names a document file.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

namespace SolidEdgeFramework
{
    public interface AddIn { }

    public interface ISEMouse { }

    public enum SeConnectMode { seConnectAtStartup = 0, seConnectByUser = 1 }

    public enum SeDisconnectMode { seDisconnectAtShutdown = 0, seDisconnectByUser = 1 }

    public enum DocumentTypeConstants { igPartDocument = 1, igDraftDocument = 2 }

    public enum ShortCutMenuContextConstants { }

    public enum SolidEdgeCommandConstants { SeOrientIsoView = 1, SeFitCmd = 2, igViewSheetFitView = 3 }

    [ProgId("SolidEdge.Application")]
    public class Application
    {
        internal readonly List<Document> open = new List<Document>();

        public Application()
        {
            string path = Environment.GetEnvironmentVariable("SOLIDEDGE_DOCUMENT");
            if (string.IsNullOrEmpty(path) || !File.Exists(path))
                throw new COMException("The CAD host is not running (SOLIDEDGE_DOCUMENT names no document).");
            Documents = new Documents(this);
            Documents.Open(path);
        }

        public Documents Documents { get; }
        public object ActiveDocument => open.LastOrDefault();
        public DocumentTypeConstants ActiveDocumentType =>
            ActiveDocument is SolidEdgeDraft.DraftDocument ? DocumentTypeConstants.igDraftDocument : DocumentTypeConstants.igPartDocument;
        /// <summary>
        /// A fixed string here, unlike Solid Edge, which reports its installed version.
        /// </summary>
        public string Version => "100";
        /// <summary>
        /// These three are only stored and nothing here reads them, whereas Solid Edge uses them to
        /// hold back recompute, screen redraws and alert dialogs.
        /// </summary>
        public bool DelayCompute { get; set; }
        public bool ScreenUpdating { get; set; } = true;
        public bool DisplayAlerts { get; set; } = true;

        // A command is taken and has no effect here.
        public void StartCommand(SolidEdgeCommandConstants CommandID) { }
    }

    public class Documents
    {
        readonly Application app;
        internal Documents(Application app) { this.app = app; }

        // Reads the document and makes it the active one.
        public object Open(string Filename)
        {
            Document doc = Document.Load(Filename, app);
            app.open.RemoveAll(d => d.FullName == doc.FullName);
            app.open.Add(doc);
            return doc;
        }
    }

    public class SummaryInfo
    {
        public string Comments { get; set; } = "";
    }

    public class HighlightSets { }
    public class HighlightSet { }
    public class Command { }
    public class AttributeSet { }

    public class UnitsOfMeasure
    {
        // Lengths are metres; the user sees millimetres with two decimals.
        public string FormatUnit(int Index, double Dbus)
        {
            return (Dbus * 1000).ToString("0.00", CultureInfo.CurrentCulture) + " mm";
        }

        public double ParseUnit(int Index, string UnitString)
        {
            string text = (UnitString ?? "").Trim();
            if (text.EndsWith("mm")) text = text.Substring(0, text.Length - 2).TrimEnd();
            return double.Parse(text, NumberStyles.Float, CultureInfo.CurrentCulture) / 1000;
        }
    }

    public class variable
    {
        public string Name { get; set; }
        public double Value { get; set; }
        public int type => 1984425411;
    }

    public class Variables
    {
        readonly Document doc;
        internal Variables(Document doc) { this.doc = doc; }

        // "*" gives every variable and dimension; else those whose name fits the pattern.
        public VariableList Query(string pFindCriterium)
        {
            var fits = new Regex("^" + Regex.Escape(pFindCriterium).Replace("\\*", ".*").Replace("\\?", ".") + "$", RegexOptions.IgnoreCase);
            return new VariableList(doc.Items.Where(v => fits.IsMatch(Document.NameOf(v))).ToList());
        }
    }

    public class VariableList
    {
        readonly List<object> items;
        internal VariableList(List<object> items) { this.items = items; }
        public int Count => items.Count;
        public object Item(int Index) => items[Index - 1];
    }

    public class Layer
    {
        internal SolidEdgeDraft.Sheet sheet;
        public string Name { get; set; }
        public bool Show { get; set; } = true;
        public bool IsEmpty => !sheet.TextBoxes.boxes.Any(t => t.Layer == Name);
        public void Activate() { sheet.Layers.ActiveLayer = this; }
    }

    public class Layers
    {
        readonly SolidEdgeDraft.Sheet sheet;
        internal readonly List<Layer> list = new List<Layer>();
        internal Layers(SolidEdgeDraft.Sheet sheet) { this.sheet = sheet; }
        public int Count => list.Count;
        public Layer Item(int Index) => list[Index - 1];
        public Layer ActiveLayer { get; internal set; }

        // The new layer becomes the active one.
        public Layer Add(string Name)
        {
            var layer = new Layer { Name = Name, sheet = sheet };
            list.Add(layer);
            ActiveLayer = layer;
            return layer;
        }
    }
}
