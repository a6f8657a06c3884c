namespace Evo
{
    partial class frmCONFIGURACAO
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
            this.lblMODELO = new System.Windows.Forms.Label();
            this.cboMODELO = new System.Windows.Forms.ComboBox();
            this.lblSERIAL = new System.Windows.Forms.Label();
            this.txtSERIAL = new System.Windows.Forms.TextBox();
            this.lblPORTA = new System.Windows.Forms.Label();
            this.txtPORTA = new System.Windows.Forms.TextBox();
            this.btnSALVAR = new System.Windows.Forms.Button();
            this.btnCANCELAR = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // lblMODELO
            // 
            this.lblMODELO.AutoSize = true;
            this.lblMODELO.Location = new System.Drawing.Point(12, 15);
            this.lblMODELO.Name = "lblMODELO";
            this.lblMODELO.Text = "Modelo";
            // 
            // cboMODELO
            // 
            this.cboMODELO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboMODELO.Items.AddRange(new object[] { "Evo50", "Evo40" });
            this.cboMODELO.Location = new System.Drawing.Point(110, 12);
            this.cboMODELO.Name = "cboMODELO";
            this.cboMODELO.Size = new System.Drawing.Size(160, 21);
            this.cboMODELO.TabIndex = 0;
            // 
            // lblSERIAL
            // 
            this.lblSERIAL.AutoSize = true;
            this.lblSERIAL.Location = new System.Drawing.Point(12, 45);
            this.lblSERIAL.Name = "lblSERIAL";
            this.lblSERIAL.Text = "Número Serial";
            // 
            // txtSERIAL
            // 
            this.txtSERIAL.Location = new System.Drawing.Point(110, 42);
            this.txtSERIAL.Name = "txtSERIAL";
            this.txtSERIAL.Size = new System.Drawing.Size(160, 21);
            this.txtSERIAL.TabIndex = 1;
            // 
            // lblPORTA
            // 
            this.lblPORTA.AutoSize = true;
            this.lblPORTA.Location = new System.Drawing.Point(12, 75);
            this.lblPORTA.Name = "lblPORTA";
            this.lblPORTA.Text = "Porta";
            // 
            // txtPORTA
            // 
            this.txtPORTA.Location = new System.Drawing.Point(110, 72);
            this.txtPORTA.Name = "txtPORTA";
            this.txtPORTA.Size = new System.Drawing.Size(60, 21);
            this.txtPORTA.TabIndex = 2;
            // 
            // btnSALVAR
            // 
            this.btnSALVAR.Location = new System.Drawing.Point(104, 110);
            this.btnSALVAR.Name = "btnSALVAR";
            this.btnSALVAR.Size = new System.Drawing.Size(80, 23);
            this.btnSALVAR.TabIndex = 3;
            this.btnSALVAR.Text = "Salvar";
            this.btnSALVAR.Click += new System.EventHandler(this.btnSALVAR_Click);
            // 
            // btnCANCELAR
            // 
            this.btnCANCELAR.Location = new System.Drawing.Point(190, 110);
            this.btnCANCELAR.Name = "btnCANCELAR";
            this.btnCANCELAR.Size = new System.Drawing.Size(80, 23);
            this.btnCANCELAR.TabIndex = 4;
            this.btnCANCELAR.Text = "Cancelar";
            this.btnCANCELAR.Click += new System.EventHandler(this.btnCANCELAR_Click);
            // 
            // frmCONFIGURACAO
            // 
            this.AcceptButton = this.btnSALVAR;
            this.CancelButton = this.btnCANCELAR;
            this.ClientSize = new System.Drawing.Size(284, 145);
            this.Controls.Add(this.lblMODELO);
            this.Controls.Add(this.cboMODELO);
            this.Controls.Add(this.lblSERIAL);
            this.Controls.Add(this.txtSERIAL);
            this.Controls.Add(this.lblPORTA);
            this.Controls.Add(this.txtPORTA);
            this.Controls.Add(this.btnSALVAR);
            this.Controls.Add(this.btnCANCELAR);
            this.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "frmCONFIGURACAO";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Evo | Configuração";
            this.Load += new System.EventHandler(this.frmCONFIGURACAO_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion

        internal System.Windows.Forms.Label lblMODELO;
        internal System.Windows.Forms.ComboBox cboMODELO;
        internal System.Windows.Forms.Label lblSERIAL;
        internal System.Windows.Forms.TextBox txtSERIAL;
        internal System.Windows.Forms.Label lblPORTA;
        internal System.Windows.Forms.TextBox txtPORTA;
        internal System.Windows.Forms.Button btnSALVAR;
        internal System.Windows.Forms.Button btnCANCELAR;
    }
}
