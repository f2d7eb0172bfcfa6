// Stand-in for ListViewEx.ListViewEx, a list view with in-place editing of sub-items.
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ListViewEx
{
    public class SubItemEventArgs : EventArgs
    {
        public SubItemEventArgs(ListViewItem item, int subItem)
        {
            Item = item;
            SubItem = subItem;
        }

        public ListViewItem Item { get; }
        public int SubItem { get; }
    }

    public class SubItemEndEditingEventArgs : SubItemEventArgs
    {
        public SubItemEndEditingEventArgs(ListViewItem item, int subItem, string display) : base(item, subItem)
        {
            DisplayText = display;
        }

        public string DisplayText { get; set; }
    }

    public delegate void SubItemEventHandler(object sender, SubItemEventArgs e);
    public delegate void SubItemEndEditingEventHandler(object sender, SubItemEndEditingEventArgs e);

    public class ListViewEx : ListView
    {
        Control editor;
        ListViewItem editItem;
        int editSubItem;

        public bool DoubleClickActivation { get; set; }

        public event SubItemEventHandler SubItemClicked;
        public event SubItemEndEditingEventHandler SubItemEndEditing;

        // As the native list view does, a right click focuses the row under the mouse before
        // MouseDown is raised.
        protected override void OnMouseDown(MouseEventArgs e)
        {
            ListViewItem item = GetItemAt(e.X, e.Y);
            if (e.Button == MouseButtons.Right && item != null) FocusedItem = item;
            base.OnMouseDown(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (!DoubleClickActivation) Clicked(e.Location);
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            if (DoubleClickActivation) Clicked(PointToClient(MousePosition));
        }

        void Clicked(Point p)
        {
            ListViewItem item = GetItemAt(p.X, p.Y);
            if (item == null) return;
            ColumnHeader column = Ordered().FirstOrDefault(c => p.X < CellLeft(item, c) + c.Width);
            if (column != null) SubItemClicked?.Invoke(this, new SubItemEventArgs(item, column.Index));
        }

        ColumnHeader[] Ordered() => Columns.Cast<ColumnHeader>().OrderBy(c => c.DisplayIndex).ToArray();

        int CellLeft(ListViewItem item, ColumnHeader column) =>
            item.Bounds.Left + Ordered().TakeWhile(c => c != column).Sum(c => c.Width);

        // Lays the editor over the cell with the cell's text; the edit ends when the editor loses
        // focus, on Enter, or on a choice in a combo box.
        public void StartEditing(Control editor, ListViewItem item, int subItem)
        {
            EndEditing();
            ColumnHeader column = Columns[subItem];
            var cell = new Rectangle(CellLeft(item, column), item.Bounds.Top, column.Width, item.Bounds.Height);
            Rectangle screen = RectangleToScreen(cell);
            editor.Bounds = editor.Parent == null ? cell : editor.Parent.RectangleToClient(screen);
            editor.Text = item.SubItems.Count > subItem ? item.SubItems[subItem].Text : "";
            editor.Visible = true;
            editor.BringToFront();
            editor.Focus();
            this.editor = editor;
            editItem = item;
            editSubItem = subItem;
            editor.LostFocus += EditorLeft;
            editor.KeyDown += EditorKey;
            if (editor is ComboBox combo) combo.SelectionChangeCommitted += EditorLeft;
        }

        void EditorLeft(object sender, EventArgs e) => EndEditing();

        void EditorKey(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter) EndEditing();
        }

        void EndEditing()
        {
            if (editor == null) return;
            Control done = editor;
            editor = null;
            done.LostFocus -= EditorLeft;
            done.KeyDown -= EditorKey;
            if (done is ComboBox combo) combo.SelectionChangeCommitted -= EditorLeft;
            while (editItem.SubItems.Count <= editSubItem) editItem.SubItems.Add("");
            editItem.SubItems[editSubItem].Text = done.Text;
            done.Visible = false;
            SubItemEndEditing?.Invoke(this, new SubItemEndEditingEventArgs(editItem, editSubItem, done.Text));
        }
    }
}
