namespace ZennoVel.View
{
    partial class frmRECEBER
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmRECEBER));
            this.SecPANEL1 = new Galnelia.ControlsNet.secPANEL();
            this.lblRECEBENDO = new System.Windows.Forms.Label();
            this.btnCANCELAR = new Galnelia.ControlsNet.secBOTAO();
            this.prbCOMUNICANDO = new System.Windows.Forms.ProgressBar();
            this.lblSTATUS = new System.Windows.Forms.Label();
            this.PictureBox1 = new System.Windows.Forms.PictureBox();
            this.lblTITULO = new System.Windows.Forms.Label();
            this.SecPANEL1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox1)).BeginInit();
            this.SuspendLayout();
            // 
            // SecPANEL1
            // 
            this.SecPANEL1.BackColor = System.Drawing.Color.White;
            this.SecPANEL1.Controls.Add(this.lblRECEBENDO);
            this.SecPANEL1.Controls.Add(this.btnCANCELAR);
            this.SecPANEL1.Controls.Add(this.prbCOMUNICANDO);
            this.SecPANEL1.Location = new System.Drawing.Point(12, 60);
            this.SecPANEL1.Name = "SecPANEL1";
            this.SecPANEL1.Size = new System.Drawing.Size(329, 125);
            this.SecPANEL1.TabIndex = 89;
            // 
            // lblRECEBENDO
            // 
            this.lblRECEBENDO.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Bold);
            this.lblRECEBENDO.Location = new System.Drawing.Point(14, 24);
            this.lblRECEBENDO.Name = "lblRECEBENDO";
            this.lblRECEBENDO.Size = new System.Drawing.Size(301, 13);
            this.lblRECEBENDO.TabIndex = 87;
            this.lblRECEBENDO.Text = "Recebendo dados...";
            this.lblRECEBENDO.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // btnCANCELAR
            // 
            this.btnCANCELAR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.btnCANCELAR.Location = new System.Drawing.Point(121, 83);
            this.btnCANCELAR.Name = "btnCANCELAR";
            this.btnCANCELAR.Size = new System.Drawing.Size(84, 20);
            this.btnCANCELAR.TabIndex = 86;
            this.btnCANCELAR.TabStop = false;
            this.btnCANCELAR.Text = "Cancelar";
            this.btnCANCELAR.UseVisualStyleBackColor = true;
            this.btnCANCELAR.Click += new System.EventHandler(this.btnCANCELAR_Click);
            // 
            // prbCOMUNICANDO
            // 
            this.prbCOMUNICANDO.Location = new System.Drawing.Point(14, 46);
            this.prbCOMUNICANDO.MarqueeAnimationSpeed = 40;
            this.prbCOMUNICANDO.Name = "prbCOMUNICANDO";
            this.prbCOMUNICANDO.Size = new System.Drawing.Size(301, 21);
            this.prbCOMUNICANDO.Style = System.Windows.Forms.ProgressBarStyle.Marquee;
            this.prbCOMUNICANDO.TabIndex = 85;
            // 
            // lblSTATUS
            // 
            this.lblSTATUS.AutoSize = true;
            this.lblSTATUS.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblSTATUS.Location = new System.Drawing.Point(184, 30);
            this.lblSTATUS.Name = "lblSTATUS";
            this.lblSTATUS.Size = new System.Drawing.Size(92, 13);
            this.lblSTATUS.TabIndex = 88;
            this.lblSTATUS.Text = "Receber dados";
            // 
            // PictureBox1
            // 
            this.PictureBox1.BackColor = System.Drawing.Color.Transparent;
            this.PictureBox1.Image = ((System.Drawing.Image)(resources.GetObject("PictureBox1.Image")));
            this.PictureBox1.Location = new System.Drawing.Point(12, 12);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new System.Drawing.Size(32, 32);
            this.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.PictureBox1.TabIndex = 86;
            this.PictureBox1.TabStop = false;
            // 
            // lblTITULO
            // 
            this.lblTITULO.AutoSize = true;
            this.lblTITULO.Font = new System.Drawing.Font("Verdana", 11.25F, System.Drawing.FontStyle.Bold);
            this.lblTITULO.Location = new System.Drawing.Point(50, 26);
            this.lblTITULO.Name = "lblTITULO";
            this.lblTITULO.Size = new System.Drawing.Size(128, 18);
            this.lblTITULO.TabIndex = 87;
            this.lblTITULO.Text = "Comunicação |";
            // 
            // frmRECEBER
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(235)))), ((int)(((byte)(240)))), ((int)(((byte)(246)))));
            this.ClientSize = new System.Drawing.Size(353, 199);
            this.Controls.Add(this.SecPANEL1);
            this.Controls.Add(this.lblSTATUS);
            this.Controls.Add(this.lblTITULO);
            this.Controls.Add(this.PictureBox1);
            this.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(83)))), ((int)(((byte)(85)))), ((int)(((byte)(100)))));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.Name = "frmRECEBER";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ZennoVel";
            this.Load += new System.EventHandler(this.frmRECEBER_Load);
            this.SecPANEL1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal Galnelia.ControlsNet.secPANEL SecPANEL1;
        internal System.Windows.Forms.Label lblRECEBENDO;
        internal Galnelia.ControlsNet.secBOTAO btnCANCELAR;
        internal System.Windows.Forms.ProgressBar prbCOMUNICANDO;
        internal System.Windows.Forms.Label lblSTATUS;
        internal System.Windows.Forms.PictureBox PictureBox1;
        internal System.Windows.Forms.Label lblTITULO;
    }
}
