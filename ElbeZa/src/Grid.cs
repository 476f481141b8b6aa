/*
 * Wraps an Infragistics UltraGrid set up as a single-band, fill-docked grid where one row is
 * selected at a time, headers sort on several columns, and columns auto-size. Each constructor
 * calls InitGrid, which builds the control and picks its edit settings from readyOnly_, so that
 * flag must be set before the call. The bool constructor then adds a styling pass for headers,
 * cells and rows. Callers reach the configured control through EZGrid to bind data and place it on
 * a form.
 */
using System;
using System.Windows.Forms;
using Infragistics.Win.UltraWinGrid;
using Infragistics.Win;
using System.Drawing;

namespace ElbeZa
{
	#region 表格2007主题选择
	public class Grid
	{
        #region private
        private UltraGrid grid_;
        /// <summary>
        /// Creates a new control each time it runs, replacing grid_. When readyOnly_ is true,
        /// editing is turned off and clicking a cell selects its whole row.
        /// </summary>
        private void InitGrid()
        {
            grid_ = new UltraGrid();
            grid_.DisplayLayout.Override.AllowAddNew = AllowAddNew.No;

            grid_.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False;
            if (readyOnly_)
            {
                grid_.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False;
                grid_.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect;
            }
            grid_.DisplayLayout.Override.CellAppearance.TextTrimming = TextTrimming.EllipsisCharacter;
            grid_.DisplayLayout.Override.SelectTypeCell = SelectType.None;
            grid_.DisplayLayout.Override.SelectTypeCol = SelectType.None;
            // With cell and column selection turned off, the only selection left is a single whole
            // row.
            grid_.DisplayLayout.Override.SelectTypeRow = SelectType.Single;

            grid_.DisplayLayout.ViewStyle = ViewStyle.SingleBand;

            grid_.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti;

            grid_.DisplayLayout.Override.CellPadding = 3;
            // Columns are sized from the contents of every row in the band, and AutoFitStyle then
            // stretches them all together to fill the grid's width.
            grid_.DisplayLayout.Override.ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand;

            grid_.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns;

            grid_.DisplayLayout.Override.RowSelectors = DefaultableBoolean.False;

            grid_.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.LightBlue;

            grid_.Name = "grid_";
            grid_.DisplayLayout.Appearance.BackColor = Color.White;
            grid_.Dock = DockStyle.Fill;
        }
        /// <summary>
        /// Defaults to true, so the parameterless constructor gives a non-editable grid that skips
        /// the styling pass in applyReadyOnlyTheme.
        /// </summary>
        bool readyOnly_ = true;
        #endregion
		#region constructor
		public Grid()
		{
			InitGrid();
        }
        public Grid(bool readOnly)
        {
            // The flag is stored before InitGrid so the edit settings follow it; the styling pass
            // then runs whatever its value.
            this.readyOnly_ = readOnly;
            InitGrid();
            this.applyReadyOnlyTheme(grid_);
        }
		#endregion
        #region 主题配置
        /// <summary>
        /// Gives headers bold, 8-point, grey, left-aligned text in Windows style, makes cell and
        /// row borders transparent, and centers row text vertically. The last step removes the
        /// light-blue alternate-row color that InitGrid set, so every row has the same background.
        /// </summary>
        private void applyReadyOnlyTheme(UltraGrid grid)
        {
            Infragistics.Win.Appearance appearance = new Infragistics.Win.Appearance();
            appearance.BackGradientStyle = GradientStyle.None;
            appearance.FontData.Bold = DefaultableBoolean.True;
            appearance.FontData.SizeInPoints = 8F;
            appearance.ForeColor = Color.FromArgb(85, 85, 85);
            appearance.ImageBackgroundStyle = ImageBackgroundStyle.Centered;
            appearance.TextHAlignAsString = "Left";
            appearance.ThemedElementAlpha = Alpha.Transparent;
            grid.DisplayLayout.Override.HeaderAppearance = appearance;
            grid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti;
            grid.DisplayLayout.Override.HeaderStyle = HeaderStyle.Windows;

            grid.DisplayLayout.Override.CellAppearance.BorderColor = System.Drawing.Color.Transparent;
            grid.DisplayLayout.Override.CellAppearance.BorderAlpha = Alpha.Transparent;

            grid.DisplayLayout.Override.RowAppearance.BorderAlpha = Alpha.Transparent;
            grid.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.Transparent;
            grid.DisplayLayout.Override.RowAppearance.TextVAlign = VAlign.Middle;

            grid_.DisplayLayout.Override.ResetRowAlternateAppearance();
        }
        #endregion
        #region properties
        /// <summary>
        /// 表格本身对象
        /// </summary>
        public UltraGrid EZGrid
        {
            // Both constructors run InitGrid first, so this returns a control once the object is
            // built.
            get { return grid_; }
        }
		#endregion
    }
	#endregion
}
