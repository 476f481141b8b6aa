namespace ElbeZa.HUD.TextControl
{
    partial class frmTextControl
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.pnlToolStrip = new System.Windows.Forms.Panel();
            this.txTextControl = new TXTextControl.TextControl();
            this.SuspendLayout();
            // 
            // pnlToolStrip
            // 
            this.pnlToolStrip.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlToolStrip.Location = new System.Drawing.Point(0, 0);
            this.pnlToolStrip.Name = "pnlToolStrip";
            this.pnlToolStrip.Size = new System.Drawing.Size(828, 28);
            this.pnlToolStrip.TabIndex = 0;
            // 
            // txTextControl
            // 
            this.txTextControl.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txTextControl.EditMode = TXTextControl.EditMode.ReadOnly;
            this.txTextControl.Font = new System.Drawing.Font("Arial", 10F);
            this.txTextControl.Location = new System.Drawing.Point(0, 28);
            this.txTextControl.Name = "txTextControl";
            this.txTextControl.Size = new System.Drawing.Size(828, 563);
            this.txTextControl.TabIndex = 1;
            this.txTextControl.ViewMode = TXTextControl.ViewMode.PageView;
            // 
            // frmTextControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(828, 591);
            this.Controls.Add(this.txTextControl);
            this.Controls.Add(this.pnlToolStrip);
            this.Name = "frmTextControl";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Load += new System.EventHandler(this.frmTextControl_Load);
            this.Paint += new System.Windows.Forms.PaintEventHandler(this.frmTextControl_Paint);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel pnlToolStrip;
        private TXTextControl.TextControl txTextControl;
        private System.Windows.Forms.ToolStrip tsToolStrip_;
    }
}
