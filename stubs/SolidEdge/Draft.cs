// Stand-in for the CAD host: drafts (SolidEdgeDraft namespace), a sheet with layers and text boxes.
using System.Linq;
using System.Text;
using SolidEdgeFramework;
using SolidEdgeFrameworkSupport;

namespace SolidEdgeDraft
{
    public class DraftDocument : Document
    {
        /// <summary>
        /// A draft here has exactly one sheet, fixed for the document's life, whereas a Solid Edge
        /// draft holds a collection of sheets.
        /// </summary>
        public Sheet ActiveSheet { get; } = new Sheet();

        protected override void Read(string[] f)
        {
            Sheet s = ActiveSheet;
            switch (f[0])
            {
                case "Sheet":
                    s.SheetSetup.SheetWidth = Num(f[1]);
                    s.SheetSetup.SheetHeight = Num(f[2]);
                    s.SheetSetup.SheetSizeOption = int.Parse(f[3]);
                    s.Background = new Sheet { Name = f[4] };
                    break;
                case "Layer": s.Layers.Add(f[1]).Show = f[2] == "True"; break;
                case "ActiveLayer": s.Layers.list.First(l => l.Name == f[1]).Activate(); break;
                case "TextBox":
                    s.TextBoxes.boxes.Add(new TextBox(s.TextBoxes)
                    {
                        Layer = f[1], x = Num(f[2]), y = Num(f[3]), width = Num(f[4]), height = Num(f[5]),
                        Edit = { TextSize = Num(f[6]), Font = f[7] }, Text = f[8]
                    });
                    break;
            }
        }

        protected override void Write(StringBuilder text)
        {
            Sheet s = ActiveSheet;
            SheetSetup u = s.SheetSetup;
            text.AppendLine($"Sheet|{Num(u.SheetWidth)}|{Num(u.SheetHeight)}|{u.SheetSizeOption}|{s.Background?.Name}");
            foreach (Layer l in s.Layers.list) text.AppendLine($"Layer|{l.Name}|{l.Show}");
            if (s.Layers.ActiveLayer != null) text.AppendLine($"ActiveLayer|{s.Layers.ActiveLayer.Name}");
            foreach (TextBox t in s.TextBoxes.boxes)
                text.AppendLine($"TextBox|{t.Layer}|{Num(t.x)}|{Num(t.y)}|{Num(t.Width)}|{Num(t.Height)}|{Num(t.Edit.TextSize)}|{t.Edit.Font}|{t.Text?.Replace("\n", "\\n")}");
        }
    }

    public class Sheet
    {
        public Sheet()
        {
            Layers = new Layers(this);
            TextBoxes = new TextBoxes(this);
        }

        public string Name { get; set; }
        public Sheet Background { get; internal set; }
        public SheetSetup SheetSetup { get; } = new SheetSetup();
        public Layers Layers { get; }
        public TextBoxes TextBoxes { get; }
    }

    public class SheetSetup
    {
        public double SheetWidth { get; set; }
        public double SheetHeight { get; set; }
        public int SheetSizeOption { get; set; }
    }

    /// <summary>
    /// Both are empty here, unlike Solid Edge, whose model links tie a draft's views to their
    /// models.
    /// </summary>
    public class ModelLinks { }
    public class ModelLink { }
}
