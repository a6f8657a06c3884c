namespace Evo
{
    partial class frmRECEBER
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.lblSTATUS = new System.Windows.Forms.Label();
            this.prbCOMUNICANDO = new System.Windows.Forms.ProgressBar();
            this.btnCANCELAR = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // lblSTATUS
            // 
            this.lblSTATUS.Location = new System.Drawing.Point(14, 14);
            this.lblSTATUS.Name = "lblSTATUS";
            this.lblSTATUS.Size = new System.Drawing.Size(301, 16);
            this.lblSTATUS.Text = "Recebendo dados...";
            this.lblSTATUS.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // prbCOMUNICANDO
            // 
            this.prbCOMUNICANDO.Location = new System.Drawing.Point(14, 36);
            this.prbCOMUNICANDO.MarqueeAnimationSpeed = 40;
            this.prbCOMUNICANDO.Name = "prbCOMUNICANDO";
            this.prbCOMUNICANDO.Size = new System.Drawing.Size(301, 21);
            this.prbCOMUNICANDO.Style = System.Windows.Forms.ProgressBarStyle.Marquee;
            // 
            // btnCANCELAR
            // 
            this.btnCANCELAR.Location = new System.Drawing.Point(122, 70);
            this.btnCANCELAR.Name = "btnCANCELAR";
            this.btnCANCELAR.Size = new System.Drawing.Size(84, 23);
            this.btnCANCELAR.TabIndex = 0;
            this.btnCANCELAR.Text = "Cancelar";
            this.btnCANCELAR.Click += new System.EventHandler(this.btnCANCELAR_Click);
            // 
            // frmRECEBER
            // 
            this.ClientSize = new System.Drawing.Size(329, 105);
            this.Controls.Add(this.lblSTATUS);
            this.Controls.Add(this.prbCOMUNICANDO);
            this.Controls.Add(this.btnCANCELAR);
            this.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "frmRECEBER";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Evo | Receber dados";
            this.Shown += new System.EventHandler(this.frmRECEBER_Shown);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion

        internal System.Windows.Forms.Label lblSTATUS;
        internal System.Windows.Forms.ProgressBar prbCOMUNICANDO;
        internal System.Windows.Forms.Button btnCANCELAR;
    }
}
