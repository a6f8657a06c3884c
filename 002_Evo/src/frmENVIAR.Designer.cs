namespace Evo
{
    partial class frmENVIAR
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
            this.chkDATAHORA = new System.Windows.Forms.CheckBox();
            this.chkLISTA = new System.Windows.Forms.CheckBox();
            this.lblSTATUS = new System.Windows.Forms.Label();
            this.btnENVIAR = new System.Windows.Forms.Button();
            this.btnCANCELAR = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // chkDATAHORA
            // 
            this.chkDATAHORA.AutoSize = true;
            this.chkDATAHORA.Location = new System.Drawing.Point(14, 14);
            this.chkDATAHORA.Name = "chkDATAHORA";
            this.chkDATAHORA.TabIndex = 0;
            this.chkDATAHORA.Text = "Data e hora";
            // 
            // chkLISTA
            // 
            this.chkLISTA.AutoSize = true;
            this.chkLISTA.Location = new System.Drawing.Point(14, 38);
            this.chkLISTA.Name = "chkLISTA";
            this.chkLISTA.TabIndex = 1;
            this.chkLISTA.Text = "Lista de funcionários";
            // 
            // lblSTATUS
            // 
            this.lblSTATUS.Location = new System.Drawing.Point(14, 66);
            this.lblSTATUS.Name = "lblSTATUS";
            this.lblSTATUS.Size = new System.Drawing.Size(301, 16);
            this.lblSTATUS.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // btnENVIAR
            // 
            this.btnENVIAR.Location = new System.Drawing.Point(75, 92);
            this.btnENVIAR.Name = "btnENVIAR";
            this.btnENVIAR.Size = new System.Drawing.Size(84, 23);
            this.btnENVIAR.TabIndex = 2;
            this.btnENVIAR.Text = "Enviar";
            this.btnENVIAR.Click += new System.EventHandler(this.btnENVIAR_Click);
            // 
            // btnCANCELAR
            // 
            this.btnCANCELAR.Location = new System.Drawing.Point(169, 92);
            this.btnCANCELAR.Name = "btnCANCELAR";
            this.btnCANCELAR.Size = new System.Drawing.Size(84, 23);
            this.btnCANCELAR.TabIndex = 3;
            this.btnCANCELAR.Text = "Cancelar";
            this.btnCANCELAR.Click += new System.EventHandler(this.btnCANCELAR_Click);
            // 
            // frmENVIAR
            // 
            this.ClientSize = new System.Drawing.Size(329, 127);
            this.Controls.Add(this.chkDATAHORA);
            this.Controls.Add(this.chkLISTA);
            this.Controls.Add(this.lblSTATUS);
            this.Controls.Add(this.btnENVIAR);
            this.Controls.Add(this.btnCANCELAR);
            this.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "frmENVIAR";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Evo | Enviar dados";
            this.Shown += new System.EventHandler(this.frmENVIAR_Shown);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion

        internal System.Windows.Forms.CheckBox chkDATAHORA;
        internal System.Windows.Forms.CheckBox chkLISTA;
        internal System.Windows.Forms.Label lblSTATUS;
        internal System.Windows.Forms.Button btnENVIAR;
        internal System.Windows.Forms.Button btnCANCELAR;
    }
}
