/*
 * Hosts a docked tab control whose tabs may carry a Plugin in their Tag, and turns the tab
 * control's selection events into plugin-level events. Before a switch, onChildChanging
 * subscribers receive the outgoing and incoming plugins, and their return value decides whether
 * the switch is cancelled. After a switch, onChildChange subscribers receive the old and new
 * plugins. A tab whose Tag is not a Plugin is reported as null. TabControl exposes the inner
 * control to callers.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Infragistics.Win.UltraWinTabControl;
using ElbeZa;
using ES = ElbeZa;

namespace ElbeZa.HUD
{
	public class main : System.Windows.Forms.UserControl
	{
		private System.ComponentModel.IContainer components;
		private Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage ultraTabSharedControlsPage1;
		private Infragistics.Win.UltraWinTabControl.UltraTabControl tabs_;

		public main()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			// Wired after InitializeComponent because tabs_ does not exist until that call.
			tabs_.SelectedTabChanged += new SelectedTabChangedEventHandler(tabs__SelectedTabChanged);
			tabs_.SelectedTabChanging += new SelectedTabChangingEventHandler(tabs__SelectedTabChanging);
		}

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.ultraTabSharedControlsPage1 = new Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage();
			this.tabs_ = new Infragistics.Win.UltraWinTabControl.UltraTabControl();
			((System.ComponentModel.ISupportInitialize)(this.tabs_)).BeginInit();
			this.SuspendLayout();
			// 
			// ultraTabSharedControlsPage1
			// 
			this.ultraTabSharedControlsPage1.Location = new System.Drawing.Point(2, 21);
			this.ultraTabSharedControlsPage1.Name = "ultraTabSharedControlsPage1";
			this.ultraTabSharedControlsPage1.Size = new System.Drawing.Size(459, 379);
			// 
			// tabs_
			// 
			this.tabs_.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tabs_.Location = new System.Drawing.Point(0, 0);
			this.tabs_.Name = "tabs_";
			this.tabs_.SharedControlsPage = this.ultraTabSharedControlsPage1;
			this.tabs_.Size = new System.Drawing.Size(463, 402);
			this.tabs_.TabIndex = 3;
			this.tabs_.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio;
			// 
			// main
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Controls.Add(this.tabs_);
			this.Name = "main";
			this.Size = new System.Drawing.Size(463, 402);
			((System.ComponentModel.ISupportInitialize)(this.tabs_)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion

		private void tabs__SelectedTabChanging(object sender, SelectedTabChangingEventArgs e)
		{
			if (onChildChangingE != null)
			{
				Plugin oldPlugin = null;
				// SelectedTab still holds the outgoing tab here, since the change has not been
				// applied yet; it is null when no tab is selected.
				if (tabs_.SelectedTab != null)
				{
					oldPlugin = tabs_.SelectedTab.Tag as Plugin;
				}
                // Returning true cancels the switch; with several subscribers, only the last one's
                // return value counts.
                e.Cancel = onChildChangingE(oldPlugin, e.Tab.Tag as Plugin);
			}
		}

		private void tabs__SelectedTabChanged(object sender, SelectedTabChangedEventArgs e)
		{
			if (onChildChangeE != null)
			{
                Plugin oldPlugin = null;
                Plugin newPlugin = null;
                
                // Both checks let the handler receive null instead of throwing when nothing was
                // selected before.
                if (e.PreviousSelectedTab != null && e.PreviousSelectedTab.Tag != null)
                {
                    oldPlugin = e.PreviousSelectedTab.Tag as Plugin;
                }
                if (e.Tab.Tag != null)
                {
                    newPlugin = e.Tab.Tag as Plugin;
                }

                onChildChangeE(oldPlugin , newPlugin);
			}
		}

        /// <summary>
        /// Null while there are no subscribers, which both tab handlers test for.
        /// </summary>
        private ChildChangeHandler onChildChangeE;

        public event ChildChangeHandler onChildChange
        {
            // Synchronized locks the instance, so concurrent add and remove calls cannot lose a
            // subscriber during the read-combine-write.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onChildChangeE = (ChildChangeHandler)System.Delegate.Combine(onChildChangeE, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onChildChangeE = (ChildChangeHandler)System.Delegate.Remove(onChildChangeE, value);
            }
        }
        /// <summary>
        /// Tabs added through this control need a Plugin in Tag for the events to report it.
        /// </summary>
        public UltraTabControl TabControl
        {
            get
            {
                return tabs_;
            }
        }

        private ChildChangingHandler onChildChangingE;

        public event ChildChangingHandler onChildChanging
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onChildChangingE = (ChildChangingHandler)System.Delegate.Combine(onChildChangingE, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onChildChangingE = (ChildChangingHandler)System.Delegate.Remove(onChildChangingE, value);
            }
        }

    }
}
