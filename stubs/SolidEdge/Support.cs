// Stand-in for the CAD host: dimensions and text boxes (SolidEdgeFrameworkSupport namespace) and
// the constants the tools name (SolidEdgeConstants namespace).
using System;
using System.Collections.Generic;
using System.Linq;

namespace SolidEdgeFrameworkSupport
{
    /// <summary>
    /// No members are declared here, unlike the Solid Edge enumeration, so display types only pass
    /// through as the integers stored in the file.
    /// </summary>
    public enum DimDispTypeConstants { }
    public enum TextBorderTypeConstants { igNoBorder = 0 }
    public enum TextHorizontalAlignmentConstants { igTextCenter = 1 }
    public enum TextPlacementTypeConstants { seTextPlacementAnywhere = 0 }

    public class Dimension
    {
        public string VariableTableName { get; set; }
        public double Value { get; set; }
        public int type => 488188096;
        public DimDispTypeConstants DisplayType { get; set; }
        public string PrimaryToleranceSymbol { get; set; } = "";
        public string PrimaryUpperTolerance { get; set; } = "";
        public string PrimaryLowerTolerance { get; set; } = "";
        public DimStyle Style { get; } = new DimStyle();
    }

    public class DimStyle
    {
        /// <summary>
        /// Both are only stored here and never change how Value or the tolerances read, unlike
        /// Solid Edge, where the dimension style sets how the value is rounded and shown.
        /// </summary>
        public SolidEdgeConstants.DimDecimalRoundOffTypeConstants PrimaryDecimalRoundOff { get; set; }
        public bool PrimaryTrailingZeros { get; set; }
    }

    public class TextBoxes
    {
        internal readonly SolidEdgeDraft.Sheet sheet;
        internal readonly List<TextBox> boxes = new List<TextBox>();
        internal TextBoxes(SolidEdgeDraft.Sheet sheet) { this.sheet = sheet; }

        public int Count => boxes.Count;
        public TextBox Item(int Index) => boxes[Index - 1];

        // A box placed at a point takes its size from its text.
        public TextBox Add(double x, double y, double z) => New(x, y, null);

        // A box between two points is as wide as they are apart.
        public TextBox AddByTwoPoints(double x1, double y1, double z1, double x2, double y2, double z2) =>
            New(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x2 - x1));

        TextBox New(double x, double y, double? width)
        {
            var box = new TextBox(this) { x = x, y = y, width = width, Layer = sheet.Layers.ActiveLayer?.Name };
            boxes.Add(box);
            return box;
        }
    }

    public class TextEdit
    {
        public string Font { get; set; } = "";
        public double TextSize { get; set; } = 0.0035;
        public TextHorizontalAlignmentConstants HorizontalAlignment { get; set; }
    }

    public class TextBox
    {
        readonly TextBoxes owner;
        internal double? width, height;
        internal TextBox(TextBoxes owner) { this.owner = owner; }

        public string Layer { get; set; }
        public string Text { get; set; } = "";
        public TextEdit Edit { get; } = new TextEdit();
        public TextPlacementTypeConstants PlacementType { get; set; }
        public string BorderLineStyle { get; set; }
        public double BorderLineWidth { get; set; }
        public TextBorderTypeConstants BorderType { get; set; }

        string[] Lines => (Text ?? "").Split('\n');

        // A character is taken as 0.6 of the text size wide, a line as 1.6 of it high.
        public double Width
        {
            get => width ?? Lines.Max(l => l.Length) * Edit.TextSize * 0.6;
            set => width = value;
        }

        public double Height
        {
            get => height ?? Lines.Length * Edit.TextSize * 1.6;
            set => height = value;
        }

        // The box's position on the sheet.
        public double x { get; set; }
        public double y { get; set; }

        public void Move(double FromX, double FromY, double ToX, double ToY)
        {
            x += ToX - FromX;
            y += ToY - FromY;
        }

        public void Delete() => owner.boxes.Remove(this);
    }
}

namespace SolidEdgeConstants
{
    public enum UnitTypeConstants { igUnitDistance = 1 }
    public enum SolidEdgeCommandConstants { igApplicationCloseCmd = 1 }
    public enum DimDecimalRoundOffTypeConstants { }
}
