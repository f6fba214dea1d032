// Stand-in for Infragistics.Win.UltraWinGrid (commercial Infragistics WinForms controls, not to be
// had here): UltraGrid over the standard DataGridView. It binds DataSource/DataMember through the
// grid's own CurrencyManager, reports ActiveRow and its cells from the current bound item (hidden
// columns included), raises InitializeLayout on each non-null bind and DoubleClickRow on data rows,
// and keeps the band-0 column settings by key so they survive when the columns are regenerated.
// The Appearance objects and the other look-only layout settings are stored and ignored.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    public class UltraGrid : DataGridView
    {
        private readonly UltraGridLayout layout;

        public UltraGrid()
        {
            layout = new UltraGridLayout(this);
            AllowUserToAddRows = false;
            MultiSelect = false;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
        }

        public event EventHandler<InitializeLayoutEventArgs> InitializeLayout;
        public event EventHandler<DoubleClickRowEventArgs> DoubleClickRow;

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public UltraGridLayout DisplayLayout { get { return layout; } }

        /// <summary>Binding a list raises InitializeLayout once its columns exist; Nothing clears the grid.</summary>
        public new object DataSource
        {
            get { return base.DataSource; }
            set
            {
                layout.Bands[0].Columns.Reset();
                base.DataSource = value;
                if (value != null)
                {
                    InitializeLayout?.Invoke(this, new InitializeLayoutEventArgs(layout));
                    ApplyColumns();
                }
            }
        }

        /// <summary>The row at the binding position, or Nothing when unbound or empty.</summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public UltraGridRow ActiveRow
        {
            get
            {
                if (base.DataSource == null) return null;
                object item;
                BindingContext context = BindingContext;
                if (context != null)
                {
                    BindingManagerBase manager = context[base.DataSource, DataMember];
                    if (manager.Count == 0 || manager.Position < 0) return null;
                    item = manager.Current;
                }
                else
                {
                    item = CurrentRow == null ? null : CurrentRow.DataBoundItem;
                }
                // Each read builds a new row over the current item, so two reads give different
                // objects. In Infragistics the active row is the grid's own lasting row object.
                return item == null ? null : new UltraGridRow(item);
            }
        }

        internal bool HasField(string key)
        {
            if (base.DataSource == null) return false;
            if (BindingContext == null)
            {
                foreach (DataGridViewColumn column in base.Columns)
                    if (string.Equals(column.DataPropertyName, key, StringComparison.OrdinalIgnoreCase)) return true;
                return false;
            }
            return BindingContext[base.DataSource, DataMember].GetItemProperties().Find(key, true) != null;
        }

        internal void ApplyColumns()
        {
            foreach (DataGridViewColumn column in base.Columns) ApplyColumn(column);
        }

        private void ApplyColumn(DataGridViewColumn column)
        {
            string key = string.IsNullOrEmpty(column.DataPropertyName) ? column.Name : column.DataPropertyName;
            UltraGridColumn settings = layout.Bands[0].Columns.Find(key);
            if (settings == null) return;
            column.Visible = !settings.Hidden;
            // When the columns fill the grid, the widths only give their proportions.
            if (settings.Width > 0 && AutoSizeColumnsMode == DataGridViewAutoSizeColumnsMode.Fill)
                column.FillWeight = settings.Width;
            else if (settings.Width > 0)
                column.Width = settings.Width;
            switch (settings.Header.Appearance.TextHAlign)
            {
                case HAlign.Left: column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft; break;
                case HAlign.Center: column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter; break;
                case HAlign.Right: column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight; break;
            }
        }

        // The columns are regenerated when the grid is shown after binding; the kept settings are put back.
        protected override void OnColumnAdded(DataGridViewColumnEventArgs e)
        {
            base.OnColumnAdded(e);
            ApplyColumn(e.Column);
        }

        protected override void OnDataBindingComplete(DataGridViewBindingCompleteEventArgs e)
        {
            base.OnDataBindingComplete(e);
            ApplyColumns();
        }

        protected override void OnCellMouseDoubleClick(DataGridViewCellMouseEventArgs e)
        {
            base.OnCellMouseDoubleClick(e);
            if (e.RowIndex >= 0) DoubleClickRow?.Invoke(this, new DoubleClickRowEventArgs());
        }

        // RowSelectorNumberStyle.ListIndex: the row selectors show each row's number.
        protected override void OnRowPostPaint(DataGridViewRowPostPaintEventArgs e)
        {
            base.OnRowPostPaint(e);
            if (!RowHeadersVisible || layout.Override.RowSelectorNumberStyle != RowSelectorNumberStyle.ListIndex) return;
            Rectangle header = new Rectangle(e.RowBounds.Left, e.RowBounds.Top, RowHeadersWidth, e.RowBounds.Height);
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), Font, header, ForeColor,
                TextFormatFlags.VerticalCenter | TextFormatFlags.Right);
        }
    }

    public class InitializeLayoutEventArgs : EventArgs
    {
        public InitializeLayoutEventArgs(UltraGridLayout layout) { Layout = layout; }
        public UltraGridLayout Layout { get; }
    }

    /// <summary>
    /// This class is empty in this stub, while Infragistics passes the double-clicked row as Row.
    /// </summary>
    public class DoubleClickRowEventArgs : EventArgs
    {
    }

    public class UltraGridLayout
    {
        private readonly UltraGrid grid;
        private AutoFitStyle autoFitStyle;

        internal UltraGridLayout(UltraGrid grid)
        {
            this.grid = grid;
            Override = new UltraGridOverride(grid);
            GroupByBox = new GroupByBox();
            Bands = new BandsCollection(grid);
        }

        public Appearance Appearance { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }
        public DefaultableBoolean CaptionVisible { get; set; }
        public int MaxColScrollRegions { get; set; }
        public int MaxRowScrollRegions { get; set; }
        public ScrollBounds ScrollBounds { get; set; }
        public ScrollStyle ScrollStyle { get; set; }
        public ViewStyleBand ViewStyleBand { get; set; }
        public GroupByBox GroupByBox { get; }
        public UltraGridOverride Override { get; }
        public BandsCollection Bands { get; }

        /// <summary>ResizeAllColumns: the columns fill the grid's width.</summary>
        public AutoFitStyle AutoFitStyle
        {
            get { return autoFitStyle; }
            set
            {
                autoFitStyle = value;
                grid.AutoSizeColumnsMode = value == AutoFitStyle.ResizeAllColumns
                    ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
                grid.ApplyColumns();
            }
        }
    }

    public class GroupByBox
    {
        public Appearance Appearance { get; set; }
        public Appearance BandLabelAppearance { get; set; }
        public Appearance PromptAppearance { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }
        public bool Hidden { get; set; }
    }

    public class UltraGridOverride
    {
        private readonly UltraGrid grid;
        private CellClickAction cellClickAction;
        private DefaultableBoolean rowSelectors;
        private RowSelectorNumberStyle rowSelectorNumberStyle;

        internal UltraGridOverride(UltraGrid grid) { this.grid = grid; }

        public Appearance ActiveCellAppearance { get; set; }
        public Appearance ActiveRowAppearance { get; set; }
        public Appearance CardAreaAppearance { get; set; }
        public Appearance CellAppearance { get; set; }
        public Appearance GroupByRowAppearance { get; set; }
        public Appearance HeaderAppearance { get; set; }
        public Appearance RowAppearance { get; set; }
        public Appearance TemplateAddRowAppearance { get; set; }
        public UIElementBorderStyle BorderStyleCell { get; set; }
        public UIElementBorderStyle BorderStyleRow { get; set; }
        public int CellPadding { get; set; }
        public HeaderClickAction HeaderClickAction { get; set; }
        public HeaderStyle HeaderStyle { get; set; }
        public AllowRowSummaries AllowRowSummaries { get; set; }
        public SummaryDisplayAreas SummaryDisplayArea { get; set; }

        /// <summary>CellSelect makes the cells read-only; EditAndSelectText lets them be edited.</summary>
        public CellClickAction CellClickAction
        {
            get { return cellClickAction; }
            set { cellClickAction = value; grid.ReadOnly = value == CellClickAction.CellSelect; }
        }

        /// <summary>False hides the row selectors (row headers).</summary>
        public DefaultableBoolean RowSelectors
        {
            get { return rowSelectors; }
            set { rowSelectors = value; grid.RowHeadersVisible = value != DefaultableBoolean.False; }
        }

        public RowSelectorNumberStyle RowSelectorNumberStyle
        {
            get { return rowSelectorNumberStyle; }
            set { rowSelectorNumberStyle = value; grid.Invalidate(); }
        }
    }

    public class BandsCollection
    {
        private readonly UltraGridBand band;

        internal BandsCollection(UltraGrid grid) { band = new UltraGridBand(grid); }

        /// <summary>Only the root band (0) exists: the program binds flat tables.</summary>
        public UltraGridBand this[int index]
        {
            get
            {
                if (index != 0) throw new ArgumentOutOfRangeException(nameof(index));
                return band;
            }
        }
    }

    public class UltraGridBand
    {
        internal UltraGridBand(UltraGrid grid) { Columns = new ColumnsCollection(grid); }

        public ColumnsCollection Columns { get; }
    }

    public class ColumnsCollection
    {
        private readonly UltraGrid grid;
        private readonly Dictionary<string, UltraGridColumn> columns =
            new Dictionary<string, UltraGridColumn>(StringComparer.OrdinalIgnoreCase);

        internal ColumnsCollection(UltraGrid grid) { this.grid = grid; }

        /// <summary>The column of the bound list with this key; an unknown key throws.</summary>
        public UltraGridColumn this[string key]
        {
            get
            {
                UltraGridColumn column = Find(key);
                if (column != null) return column;
                if (!grid.HasField(key)) throw new ArgumentException("Key not found: " + key, nameof(key));
                column = new UltraGridColumn(grid);
                columns.Add(key, column);
                return column;
            }
        }

        internal UltraGridColumn Find(string key)
        {
            UltraGridColumn column;
            return key != null && columns.TryGetValue(key, out column) ? column : null;
        }

        internal void Reset() { columns.Clear(); }
    }

    public class UltraGridColumn
    {
        private readonly UltraGrid grid;
        private bool hidden;
        private int width;

        internal UltraGridColumn(UltraGrid grid)
        {
            this.grid = grid;
            Header = new UltraGridColumnHeader();
        }

        public UltraGridColumnHeader Header { get; }

        /// <summary>Hidden from view; the cell values stay readable through ActiveRow.Cells.</summary>
        public bool Hidden
        {
            get { return hidden; }
            set { hidden = value; grid.ApplyColumns(); }
        }

        public int Width
        {
            get { return width; }
            set { width = value; grid.ApplyColumns(); }
        }
    }

    public class UltraGridColumnHeader
    {
        public UltraGridColumnHeader() { Appearance = new Appearance(); }

        public Appearance Appearance { get; }
    }

    public class UltraGridRow
    {
        internal UltraGridRow(object item) { Cells = new CellsCollection(item); }

        public CellsCollection Cells { get; }
    }

    public class CellsCollection
    {
        private readonly object item;

        internal CellsCollection(object item) { this.item = item; }

        public UltraGridCell this[string key]
        {
            get
            {
                PropertyDescriptor field = TypeDescriptor.GetProperties(item).Find(key, true);
                if (field == null) throw new ArgumentException("Key not found: " + key, nameof(key));
                return new UltraGridCell(field.GetValue(item));
            }
        }
    }

    public class UltraGridCell
    {
        /// <summary>
        /// Value is fixed when the cell is read and has no setter. In Infragistics, setting a
        /// cell's Value changes the row's value.
        /// </summary>
        internal UltraGridCell(object value) { Value = value; }

        /// <summary>The raw value of the bound field.</summary>
        public object Value { get; }
    }

    public enum AutoFitStyle { None, ResizeAllColumns }
    public enum CellClickAction { Default, EditAndSelectText, CellSelect }
    public enum HeaderClickAction { Default, SortSingle, SortMulti }
    public enum RowSelectorNumberStyle { None, ListIndex }
    public enum ScrollBounds { ScrollToLastItem, ScrollToFill }
    public enum ScrollStyle { Default, Immediate }
    public enum ViewStyleBand { Default, OutlookGroupBy }
    public enum AllowRowSummaries { Default, SingleSummary }
    public enum SummaryDisplayAreas { Default, Bottom, TopFixed }
}
