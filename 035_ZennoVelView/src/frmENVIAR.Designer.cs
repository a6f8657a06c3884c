namespace ZennoVel.View
{
    partial class frmENVIAR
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
            this.SecPANEL1 = new Galnelia.ControlsNet.secPANEL();
            this.chkDATAHORA = new System.Windows.Forms.CheckBox();
            this.chkEMPREGADOR = new System.Windows.Forms.CheckBox();
            this.chkFUNCIONARIOS = new System.Windows.Forms.CheckBox();
            this.lblENVIANDO = new System.Windows.Forms.Label();
            this.prbCOMUNICANDO = new System.Windows.Forms.ProgressBar();
            this.btnENVIAR = new Galnelia.ControlsNet.secBOTAO();
            this.btnFECHAR = new Galnelia.ControlsNet.secBOTAO();
            this.lblSTATUS = new System.Windows.Forms.Label();
            this.lblTITULO = new System.Windows.Forms.Label();
            this.SecPANEL1.SuspendLayout();
            this.SuspendLayout();
            // 
            // SecPANEL1
            // 
            this.SecPANEL1.BackColor = System.Drawing.Color.White;
            this.SecPANEL1.Controls.Add(this.chkDATAHORA);
            this.SecPANEL1.Controls.Add(this.chkEMPREGADOR);
            this.SecPANEL1.Controls.Add(this.chkFUNCIONARIOS);
            this.SecPANEL1.Controls.Add(this.lblENVIANDO);
            this.SecPANEL1.Controls.Add(this.prbCOMUNICANDO);
            this.SecPANEL1.Controls.Add(this.btnENVIAR);
            this.SecPANEL1.Controls.Add(this.btnFECHAR);
            this.SecPANEL1.Location = new System.Drawing.Point(12, 60);
            this.SecPANEL1.Name = "SecPANEL1";
            this.SecPANEL1.Size = new System.Drawing.Size(329, 180);
            this.SecPANEL1.TabIndex = 0;
            // 
            // chkDATAHORA
            // 
            this.chkDATAHORA.AutoSize = true;
            this.chkDATAHORA.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.chkDATAHORA.Location = new System.Drawing.Point(14, 17);
            this.chkDATAHORA.Name = "chkDATAHORA";
            this.chkDATAHORA.TabIndex = 1;
            this.chkDATAHORA.Text = "Data e hora";
            this.chkDATAHORA.UseVisualStyleBackColor = true;
            // 
            // chkEMPREGADOR
            // 
            this.chkEMPREGADOR.AutoSize = true;
            this.chkEMPREGADOR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.chkEMPREGADOR.Location = new System.Drawing.Point(14, 40);
            this.chkEMPREGADOR.Name = "chkEMPREGADOR";
            this.chkEMPREGADOR.TabIndex = 2;
            this.chkEMPREGADOR.Text = "Empregador";
            this.chkEMPREGADOR.UseVisualStyleBackColor = true;
            // 
            // chkFUNCIONARIOS
            // 
            this.chkFUNCIONARIOS.AutoSize = true;
            this.chkFUNCIONARIOS.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.chkFUNCIONARIOS.Location = new System.Drawing.Point(14, 63);
            this.chkFUNCIONARIOS.Name = "chkFUNCIONARIOS";
            this.chkFUNCIONARIOS.TabIndex = 3;
            this.chkFUNCIONARIOS.Text = "Funcionários";
            this.chkFUNCIONARIOS.UseVisualStyleBackColor = true;
            // 
            // lblENVIANDO
            // 
            this.lblENVIANDO.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Bold);
            this.lblENVIANDO.Location = new System.Drawing.Point(14, 92);
            this.lblENVIANDO.Name = "lblENVIANDO";
            this.lblENVIANDO.Size = new System.Drawing.Size(301, 13);
            this.lblENVIANDO.Text = "";
            this.lblENVIANDO.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // prbCOMUNICANDO
            // 
            this.prbCOMUNICANDO.Location = new System.Drawing.Point(14, 110);
            this.prbCOMUNICANDO.MarqueeAnimationSpeed = 40;
            this.prbCOMUNICANDO.Name = "prbCOMUNICANDO";
            this.prbCOMUNICANDO.Size = new System.Drawing.Size(301, 21);
            this.prbCOMUNICANDO.TabIndex = 4;
            // 
            // btnENVIAR
            // 
            this.btnENVIAR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.btnENVIAR.Location = new System.Drawing.Point(141, 145);
            this.btnENVIAR.Name = "btnENVIAR";
            this.btnENVIAR.Size = new System.Drawing.Size(84, 20);
            this.btnENVIAR.TabIndex = 5;
            this.btnENVIAR.Text = "Enviar";
            this.btnENVIAR.UseVisualStyleBackColor = true;
            this.btnENVIAR.Click += new System.EventHandler(this.btnENVIAR_Click);
            // 
            // btnFECHAR
            // 
            this.btnFECHAR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.btnFECHAR.Location = new System.Drawing.Point(231, 145);
            this.btnFECHAR.Name = "btnFECHAR";
            this.btnFECHAR.Size = new System.Drawing.Size(84, 20);
            this.btnFECHAR.TabIndex = 6;
            this.btnFECHAR.Text = "Fechar";
            this.btnFECHAR.UseVisualStyleBackColor = true;
            this.btnFECHAR.Click += new System.EventHandler(this.btnFECHAR_Click);
            // 
            // lblSTATUS
            // 
            this.lblSTATUS.AutoSize = true;
            this.lblSTATUS.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblSTATUS.Location = new System.Drawing.Point(184, 30);
            this.lblSTATUS.Name = "lblSTATUS";
            this.lblSTATUS.Text = "Enviar dados";
            // 
            // lblTITULO
            // 
            this.lblTITULO.AutoSize = true;
            this.lblTITULO.Font = new System.Drawing.Font("Verdana", 11.25F, System.Drawing.FontStyle.Bold);
            this.lblTITULO.Location = new System.Drawing.Point(12, 26);
            this.lblTITULO.Name = "lblTITULO";
            this.lblTITULO.Text = "Comunicação |";
            // 
            // frmENVIAR
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(235)))), ((int)(((byte)(240)))), ((int)(((byte)(246)))));
            this.ClientSize = new System.Drawing.Size(353, 254);
            this.Controls.Add(this.SecPANEL1);
            this.Controls.Add(this.lblSTATUS);
            this.Controls.Add(this.lblTITULO);
            this.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(83)))), ((int)(((byte)(85)))), ((int)(((byte)(100)))));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "frmENVIAR";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ZennoVel";
            this.Load += new System.EventHandler(this.frmENVIAR_Load);
            this.SecPANEL1.ResumeLayout(false);
            this.SecPANEL1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal Galnelia.ControlsNet.secPANEL SecPANEL1;
        internal System.Windows.Forms.CheckBox chkDATAHORA;
        internal System.Windows.Forms.CheckBox chkEMPREGADOR;
        internal System.Windows.Forms.CheckBox chkFUNCIONARIOS;
        internal System.Windows.Forms.Label lblENVIANDO;
        internal System.Windows.Forms.ProgressBar prbCOMUNICANDO;
        internal Galnelia.ControlsNet.secBOTAO btnENVIAR;
        internal Galnelia.ControlsNet.secBOTAO btnFECHAR;
        internal System.Windows.Forms.Label lblSTATUS;
        internal System.Windows.Forms.Label lblTITULO;
    }
}
