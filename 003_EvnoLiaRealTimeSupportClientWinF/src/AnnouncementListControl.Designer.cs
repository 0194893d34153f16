namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    partial class AnnouncementListControl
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

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(AnnouncementListControl));
            this.tsMenu = new System.Windows.Forms.ToolStrip();
            this.btnRefresh = new System.Windows.Forms.ToolStripButton();
            this.btnShowAll = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.btnCountNew = new System.Windows.Forms.ToolStripButton();
            this.lblCountTotal = new System.Windows.Forms.ToolStripLabel();
            this.lblDismissed = new System.Windows.Forms.ToolStripLabel();
            this.tsTitleBar = new System.Windows.Forms.ToolStrip();
            this.btnHide = new System.Windows.Forms.ToolStripButton();
            this.ToolStripLabel1 = new System.Windows.Forms.ToolStripLabel();
            this.pnlList = new System.Windows.Forms.Panel();
            this.splitter1 = new System.Windows.Forms.Splitter();
            this.pnlMain = new System.Windows.Forms.Panel();
            this.pnlBorder = new System.Windows.Forms.Panel();
            this.tsMenu.SuspendLayout();
            this.tsTitleBar.SuspendLayout();
            this.pnlMain.SuspendLayout();
            this.pnlBorder.SuspendLayout();
            this.SuspendLayout();
            // 
            // tsMenu
            // 
            this.tsMenu.BackColor = System.Drawing.SystemColors.MenuBar;
            this.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.tsMenu.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.btnRefresh,
            this.btnShowAll,
            this.toolStripSeparator1,
            this.btnCountNew,
            this.lblCountTotal,
            this.lblDismissed});
            this.tsMenu.Location = new System.Drawing.Point(1, 26);
            this.tsMenu.Name = "tsMenu";
            this.tsMenu.Size = new System.Drawing.Size(251, 31);
            this.tsMenu.TabIndex = 0;
            this.tsMenu.Text = "toolStrip1";
            // 
            // btnRefresh
            // 
            this.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.btnRefresh.Font = new System.Drawing.Font("Segoe UI", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
            this.btnRefresh.Image = global::EvnoLia.RealTimeSupport.Client.WinForms.Properties.Resources.refresh;
            this.btnRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None;
            this.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.Size = new System.Drawing.Size(28, 28);
            this.btnRefresh.Text = "Refresh";
            this.btnRefresh.ToolTipText = "Refresh";
            this.btnRefresh.Click += new System.EventHandler(this.btnRefresh_Click);
            // 
            // btnShowAll
            // 
            this.btnShowAll.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right;
            this.btnShowAll.CheckOnClick = true;
            this.btnShowAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.btnShowAll.Image = ((System.Drawing.Image)(resources.GetObject("btnShowAll.Image")));
            this.btnShowAll.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btnShowAll.Name = "btnShowAll";
            this.btnShowAll.Size = new System.Drawing.Size(40, 28);
            this.btnShowAll.Text = "Show";
            this.btnShowAll.CheckedChanged += new System.EventHandler(this.btnShowAll_CheckedChanged);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(6, 31);
            // 
            // btnCountNew
            // 
            this.btnCountNew.CheckOnClick = true;
            this.btnCountNew.Font = new System.Drawing.Font("Segoe UI", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
            this.btnCountNew.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btnCountNew.Name = "btnCountNew";
            this.btnCountNew.Size = new System.Drawing.Size(37, 28);
            this.btnCountNew.Text = "new";
            this.btnCountNew.CheckedChanged += new System.EventHandler(this.btnCountNew_CheckedChanged);
            // 
            // lblCountTotal
            // 
            this.lblCountTotal.Name = "lblCountTotal";
            this.lblCountTotal.Padding = new System.Windows.Forms.Padding(3, 0, 0, 0);
            this.lblCountTotal.Size = new System.Drawing.Size(34, 28);
            this.lblCountTotal.Text = "total";
            this.lblCountTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.lblCountTotal.Click += new System.EventHandler(this.lblCountTotal_Click);
            // 
            // lblDismissed
            // 
            this.lblDismissed.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right;
            this.lblDismissed.ForeColor = System.Drawing.SystemColors.GrayText;
            this.lblDismissed.Name = "lblDismissed";
            this.lblDismissed.Size = new System.Drawing.Size(59, 28);
            this.lblDismissed.Text = "dismissed";
            // 
            // tsTitleBar
            // 
            this.tsTitleBar.AutoSize = false;
            this.tsTitleBar.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.tsTitleBar.CanOverflow = false;
            this.tsTitleBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.tsTitleBar.ImageScalingSize = new System.Drawing.Size(8, 8);
            this.tsTitleBar.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.btnHide,
            this.ToolStripLabel1});
            this.tsTitleBar.Location = new System.Drawing.Point(1, 1);
            this.tsTitleBar.Name = "tsTitleBar";
            this.tsTitleBar.ShowItemToolTips = false;
            this.tsTitleBar.Size = new System.Drawing.Size(251, 25);
            this.tsTitleBar.Stretch = true;
            this.tsTitleBar.TabIndex = 1;
            this.tsTitleBar.Text = "Announcements";
            // 
            // btnHide
            // 
            this.btnHide.AutoSize = false;
            this.btnHide.AutoToolTip = false;
            this.btnHide.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.btnHide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.btnHide.Font = new System.Drawing.Font("Webdings", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(2)));
            this.btnHide.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btnHide.Margin = new System.Windows.Forms.Padding(0);
            this.btnHide.Name = "btnHide";
            this.btnHide.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never;
            this.btnHide.Size = new System.Drawing.Size(22, 22);
            this.btnHide.Text = "r";
            this.btnHide.Click += new System.EventHandler(this.btnHide_Click);
            // 
            // ToolStripLabel1
            // 
            this.ToolStripLabel1.Name = "ToolStripLabel1";
            this.ToolStripLabel1.Size = new System.Drawing.Size(95, 22);
            this.ToolStripLabel1.Text = "Announcements";
            // 
            // pnlList
            // 
            this.pnlList.AutoScroll = true;
            this.pnlList.BackColor = System.Drawing.SystemColors.Control;
            this.pnlList.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlList.Location = new System.Drawing.Point(0, 0);
            this.pnlList.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
            this.pnlList.Name = "pnlList";
            this.pnlList.Padding = new System.Windows.Forms.Padding(4, 3, 4, 3);
            this.pnlList.Size = new System.Drawing.Size(249, 120);
            this.pnlList.TabIndex = 2;
            // 
            // splitter1
            // 
            this.splitter1.BackColor = System.Drawing.SystemColors.Control;
            this.splitter1.Location = new System.Drawing.Point(1, 1);
            this.splitter1.Margin = new System.Windows.Forms.Padding(0);
            this.splitter1.Name = "splitter1";
            this.splitter1.Size = new System.Drawing.Size(3, 180);
            this.splitter1.TabIndex = 0;
            this.splitter1.TabStop = false;
            this.splitter1.MouseDown += new System.Windows.Forms.MouseEventHandler(this.splitter1_MouseDown);
            this.splitter1.MouseMove += new System.Windows.Forms.MouseEventHandler(this.splitter1_MouseMove);
            this.splitter1.MouseUp += new System.Windows.Forms.MouseEventHandler(this.splitter1_MouseUp);
            // 
            // pnlMain
            // 
            this.pnlMain.BackColor = System.Drawing.SystemColors.Control;
            this.pnlMain.Controls.Add(this.pnlBorder);
            this.pnlMain.Controls.Add(this.tsMenu);
            this.pnlMain.Controls.Add(this.tsTitleBar);
            this.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlMain.Location = new System.Drawing.Point(4, 1);
            this.pnlMain.Name = "pnlMain";
            this.pnlMain.Padding = new System.Windows.Forms.Padding(1);
            this.pnlMain.Size = new System.Drawing.Size(253, 180);
            this.pnlMain.TabIndex = 0;
            // 
            // pnlBorder
            // 
            this.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.pnlBorder.Controls.Add(this.pnlList);
            this.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlBorder.Location = new System.Drawing.Point(1, 57);
            this.pnlBorder.Margin = new System.Windows.Forms.Padding(0);
            this.pnlBorder.Name = "pnlBorder";
            this.pnlBorder.Size = new System.Drawing.Size(251, 122);
            this.pnlBorder.TabIndex = 3;
            // 
            // AnnouncementListControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.Controls.Add(this.pnlMain);
            this.Controls.Add(this.splitter1);
            this.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
            this.MinimumSize = new System.Drawing.Size(260, 150);
            this.Name = "AnnouncementListControl";
            this.Padding = new System.Windows.Forms.Padding(1);
            this.Size = new System.Drawing.Size(258, 182);
            this.VisibleChanged += new System.EventHandler(this.AnnouncementListControl_VisibleChanged);
            this.Leave += new System.EventHandler(this.AnnouncementListControl_Leave);
            this.tsMenu.ResumeLayout(false);
            this.tsMenu.PerformLayout();
            this.tsTitleBar.ResumeLayout(false);
            this.tsTitleBar.PerformLayout();
            this.pnlMain.ResumeLayout(false);
            this.pnlMain.PerformLayout();
            this.pnlBorder.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.ToolStrip tsMenu;
        private System.Windows.Forms.ToolStripButton btnRefresh;
        internal System.Windows.Forms.ToolStrip tsTitleBar;
        internal System.Windows.Forms.ToolStripButton btnHide;
        internal System.Windows.Forms.ToolStripLabel ToolStripLabel1;
        private System.Windows.Forms.Panel pnlList;
        private System.Windows.Forms.Splitter splitter1;
        private System.Windows.Forms.Panel pnlMain;
        private System.Windows.Forms.Panel pnlBorder;
        private System.Windows.Forms.ToolStripLabel lblCountTotal;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripButton btnShowAll;
        private System.Windows.Forms.ToolStripLabel lblDismissed;
        private System.Windows.Forms.ToolStripButton btnCountNew;
    }
}
