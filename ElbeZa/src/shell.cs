/*
 * Builds one main window and divides it into docked panels (left, right, middle and bottom) that
 * callers fill with their own controls. Instance creates the shared Shell, which builds the
 * window, lays out the panels and registers itself as a message filter. Start shows the window and
 * Stop closes and disposes it. Subscribers to OnClosing can veto a close the user starts, and
 * closing the window ends the whole application.
 */
using System;
using System.Windows.Forms;
using System.Drawing;


namespace ElbeZa
{
	public class Shell : IMessageFilter
	{
		private static Shell shell_;
	
		private Panel host_;
		private Panel panelLeft;
		private Splitter splitLeft;
		private Panel panelRight;
		private Splitter splitRight;
		private Panel panelMiddle;
		private Panel panelBottom;

		private Container main_;

		/// <summary>
		/// A handler returning false cancels the close; with several subscribers only the last
		/// one's result counts.
		/// </summary>
		public delegate bool Closing();
		public event Closing OnClosing;

		private Shell()
		{
			main_ = new Container();
			
			InitLayout();
			Application.AddMessageFilter(this);
		}

		/// <summary>
		/// Under Mono a key pressed while no control has the focus (after a dialog closed, or when
		/// the focused control was removed) reaches no window: the shell's window takes it, so its
		/// menu shortcuts work while it has the focus (not while a dialog is shown).
		/// </summary>
		public bool PreFilterMessage(ref Message m)
		{
			// Only key-down and system-key-down messages with no target window are taken, and only
			// while the form can take focus.
			if ((m.Msg != 0x100 && m.Msg != 0x104) || m.HWnd != IntPtr.Zero || !main_.CanFocus) return false;
			// While any modal dialog is open the key is left alone, so the main form's shortcuts
			// don't fire behind the dialog.
			foreach (Form form in Application.OpenForms) if (form.Modal) return false;
			// Retargets the message at the form so PreProcessMessage handles it as the form's own;
			// true marks it as consumed.
			m.HWnd = main_.Handle;
			return main_.PreProcessMessage(ref m);
		}

		private void InitLayout()
		{
			host_ = new Panel();
			host_.Dock = DockStyle.Fill;
			main_.Controls.Add(host_);

			panelLeft = new Panel();
			splitLeft = new Splitter();
			panelRight = new Panel();
			splitRight = new Splitter();
			panelMiddle = new Panel();
			panelBottom = new Panel();

			panelLeft.Dock = DockStyle.Left;
			panelLeft.Location = new Point(0, 0);
			panelLeft.Name = "panelLeft";
			// Starts at half the form's width, but the first ClientSizeChanged resets it to a
			// fifth.
			double width = main_.Size.Width * 0.5;
			panelLeft.Size = new Size((int)width, 470);
			panelLeft.TabIndex = 2;
			panelLeft.Visible = false;

			splitLeft.Location = new Point(184, 0);
			splitLeft.Name = "splitLeft";
			splitLeft.Size = new Size(4, 470);
			splitLeft.TabIndex = 3;
			splitLeft.TabStop = false;

			panelRight.Dock = DockStyle.Right;
			panelRight.Location = new Point(544, 0);
			panelRight.Name = "panelRight";
			panelRight.Size = new Size(176, 470);
			panelRight.TabIndex = 4;
			panelRight.Visible = false;

			splitRight.Dock = DockStyle.Right;
			splitRight.Location = new Point(540, 0);
			splitRight.Name = "splitRight";
			splitRight.Size = new Size(4, 470);
			splitRight.TabIndex = 5;
			splitRight.TabStop = false;
			splitRight.Visible = false;

			panelMiddle.Dock = DockStyle.Fill;
			panelMiddle.Location = new Point(188, 0);
			panelMiddle.Name = "panelTop";
			panelMiddle.Size = new Size(352, 460);
			panelMiddle.TabIndex = 8;
			panelMiddle.Visible = false;

			panelBottom.Dock = DockStyle.Bottom;
			panelBottom.Location = new Point(0, 460);
			panelBottom.Name = "panelBottom";
			panelBottom.Size = new Size(720, 20);
			panelBottom.TabIndex = 9;

			// WinForms docks controls from the last added to the first, so panelBottom spans the
			// full width and panelMiddle, added first, fills what remains.
			host_.Controls.Add(panelMiddle);
			host_.Controls.Add(splitRight);
			host_.Controls.Add(panelRight);
			host_.Controls.Add(splitLeft);
			host_.Controls.Add(panelLeft);
			host_.Controls.Add(panelBottom);
			
			main_.ClientSizeChanged += new EventHandler(main__ClientSizeChanged);
			main_.FormClosing += new FormClosingEventHandler(main__FormClosing);
		}

		private void main__ClientSizeChanged(object sender, EventArgs e)
		{
			// For example, a form 1000 pixels wide gives a left panel 200 wide; the docking sets
			// the height, not the 470.
			double width = main_.Size.Width * 0.2;
			panelLeft.Size = new Size((int)width, 470);
		}

		private void main__FormClosing(object sender, FormClosingEventArgs e)
		{
			// A close started by Application.Exit skips OnClosing, so it can't be vetoed.
			if (e.CloseReason != CloseReason.ApplicationExitCall)
			{
				if (OnClosing != null)
				{
					if (!OnClosing())
					{
						e.Cancel = true;
					}
				}
			}
		}

		/// <summary>
		/// The first call builds the form and layout and registers the filter; later calls return
		/// the same Shell.
		/// </summary>
		public static Shell Instance()
		{
			if (shell_ == null)
			{
				shell_ = new Shell();
			}
			return shell_;
		}

		public void Start()
		{
			// A second call does nothing once the form's handle exists.
			if (!main_.IsHandleCreated)
			{
				main_.Show();
			}
		}

		public void Stop()
		{
			if (main_.IsHandleCreated)
			{
				main_.Close();
				main_.Dispose();
			}
		}
		
		public void SetLeftArea(Control control)
		{
			// Each area takes only the first non-null control, and later calls are ignored. The
			// control is docked to fill the panel, which becomes visible.
			if (panelLeft.Controls.Count == 0 && control != null)
			{
				panelLeft.Visible = true;
				control.Dock = DockStyle.Fill;
				panelLeft.Controls.Add(control);
			}
		}

		public void SetRightArea(Control control)
		{
			if (panelRight.Controls.Count == 0 && control != null)
			{
				// The right splitter is shown too, so the user can resize the right panel.
				splitRight.Visible = true;
				panelRight.Visible = true;
				control.Dock = DockStyle.Fill;
				panelRight.Controls.Add(control);
			}
		}

		public void SetInformationArea(Control control)
		{
			if (panelMiddle.Controls.Count == 0 && control != null)
			{
				panelMiddle.Visible = true;
				control.Dock = DockStyle.Fill;
				panelMiddle.Controls.Add(control);
			}
		}

		public void SetBottomArea(Control control)
		{
			if (panelBottom.Controls.Count == 0 && control != null)
			{
				panelBottom.Visible = true;
				control.Dock = DockStyle.Fill;
				panelBottom.Controls.Add(control);
			}
		}

		public Control Host
		{
			get { return host_; }
		}

		public Form ContainerForm
		{
			get
			{
				return main_;
			}
		}

		public void SetApplicationText(string HeaderText)
		{
			main_.Text = HeaderText;
		}

		public void SetTitle(string title)
		{
			main_.Text = title;
		}
	}

	#region Container Form
	internal class Container : System.Windows.Forms.Form
	{
		private System.ComponentModel.IContainer components;

		public Container()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
		    if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Container));
			this.SuspendLayout();
			// 
			// Container
			//
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.BackColor = System.Drawing.SystemColors.Desktop;
			this.ClientSize = new System.Drawing.Size(1014, 736);
			this.Name = "Container";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Easy HUD";
			this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
			this.Load += new System.EventHandler(this.Container_Load);
			this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.Container_FormClosed);
			this.ResumeLayout(false);
		}

		/// <summary>
		/// Closing this form exits the application, even if other forms are still open.
		/// </summary>
		private void Container_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
		{
			Application.Exit();
		}

		private void Container_Load(object sender, System.EventArgs e)
		{
			// Sets the height to the primary screen's working area, then centers the form again.
			this.Height = Screen.PrimaryScreen.WorkingArea.Height;
			this.CenterToScreen();
		}
	}
	#endregion
}
