using System;
using System.Drawing;
using System.Windows.Forms;

namespace ElbeZa
{
	/// <summary>
	/// The screen frame of a page: a title and tool strip over the grid panel, and the details
	/// panel below it behind a splitter. The percentages are fractions of the frame's height.
	/// </summary>
	public class View
	{
		#region Fields
		private readonly Panel container_ = new Panel();
		private readonly Label title_ = new Label();
		private readonly ToolStrip toolStrip_ = new ToolStrip();
		private readonly Panel panelGrid_ = new Panel();
		private readonly Splitter splitter_ = new Splitter();
		private readonly Panel panelDetails_ = new Panel();
		private double detailHeight_ = 0.5;
		#endregion

		public View() : this(true)
		{
		}

		/// <summary>
		/// Without details the grid panel takes the whole frame until a percentage is set.
		/// </summary>
		public View(bool showDetails)
		{
			if (!showDetails)
			{
				detailHeight_ = 0;
			}
			container_.Dock = DockStyle.Fill;
			title_.Dock = DockStyle.Top;
			title_.Font = new Font(title_.Font, FontStyle.Bold);
			title_.Visible = false;
			toolStrip_.Dock = DockStyle.Top;
			panelGrid_.Dock = DockStyle.Fill;
			splitter_.Dock = DockStyle.Bottom;
			panelDetails_.Dock = DockStyle.Bottom;
			container_.Controls.Add(panelGrid_);
			container_.Controls.Add(splitter_);
			container_.Controls.Add(panelDetails_);
			container_.Controls.Add(toolStrip_);
			container_.Controls.Add(title_);
			container_.Resize += delegate { ApplyHeights(); };
			ApplyHeights();
		}

		public Control Container
		{
			get { return container_; }
		}

		public string GridTitle
		{
			get { return title_.Text; }
			set
			{
				title_.Text = value;
				title_.Visible = !string.IsNullOrEmpty(value);
			}
		}

		public ToolStrip GridToolStrip
		{
			get { return toolStrip_; }
		}

		public Panel PanelGrid
		{
			get { return panelGrid_; }
		}

		public Panel PanelDetails
		{
			get { return panelDetails_; }
		}

		public double DetailHeightPercentage
		{
			get { return detailHeight_; }
			set
			{
				detailHeight_ = value;
				ApplyHeights();
			}
		}

		public double GridHeightPercentage
		{
			get { return 1 - detailHeight_; }
			set { DetailHeightPercentage = 1 - value; }
		}

		private void ApplyHeights()
		{
			bool details = detailHeight_ > 0;
			panelDetails_.Visible = details;
			splitter_.Visible = details && detailHeight_ < 1;
			panelGrid_.Visible = detailHeight_ < 1;
			panelDetails_.Height = Math.Max(0, (int)(container_.ClientSize.Height * detailHeight_));
		}
	}
}
