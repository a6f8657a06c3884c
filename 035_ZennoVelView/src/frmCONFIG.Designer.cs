namespace ZennoVel.View
{
    partial class frmCONFIG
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
            this.lblEMAIL = new System.Windows.Forms.Label();
            this.txtEMAIL = new Galnelia.ControlsNet.secTEXT();
            this.lblSENHA = new System.Windows.Forms.Label();
            this.txtSENHA = new Galnelia.ControlsNet.secTEXT();
            this.btnENTRAR = new Galnelia.ControlsNet.secBOTAO();
            this.lblUSUARIO = new System.Windows.Forms.Label();
            this.lblBANCO = new System.Windows.Forms.Label();
            this.cboBANCO = new Galnelia.ControlsNet.secCOMBOBOX();
            this.lblEQUIPAMENTO = new System.Windows.Forms.Label();
            this.cboEQUIPAMENTO = new Galnelia.ControlsNet.secCOMBOBOX();
            this.lblENVIO = new System.Windows.Forms.Label();
            this.cboENVIO = new Galnelia.ControlsNet.secCOMBOBOX();
            this.lblRECEBIMENTO = new System.Windows.Forms.Label();
            this.cboRECEBIMENTO = new Galnelia.ControlsNet.secCOMBOBOX();
            this.chkNIVEIS = new System.Windows.Forms.CheckBox();
            this.btnSALVAR = new Galnelia.ControlsNet.secBOTAO();
            this.btnCANCELAR = new Galnelia.ControlsNet.secBOTAO();
            this.lblSTATUS = new System.Windows.Forms.Label();
            this.lblTITULO = new System.Windows.Forms.Label();
            this.SecPANEL1.SuspendLayout();
            this.SuspendLayout();
            // 
            // SecPANEL1
            // 
            this.SecPANEL1.BackColor = System.Drawing.Color.White;
            this.SecPANEL1.Controls.Add(this.lblEMAIL);
            this.SecPANEL1.Controls.Add(this.txtEMAIL);
            this.SecPANEL1.Controls.Add(this.lblSENHA);
            this.SecPANEL1.Controls.Add(this.txtSENHA);
            this.SecPANEL1.Controls.Add(this.btnENTRAR);
            this.SecPANEL1.Controls.Add(this.lblUSUARIO);
            this.SecPANEL1.Controls.Add(this.lblBANCO);
            this.SecPANEL1.Controls.Add(this.cboBANCO);
            this.SecPANEL1.Controls.Add(this.lblEQUIPAMENTO);
            this.SecPANEL1.Controls.Add(this.cboEQUIPAMENTO);
            this.SecPANEL1.Controls.Add(this.lblENVIO);
            this.SecPANEL1.Controls.Add(this.cboENVIO);
            this.SecPANEL1.Controls.Add(this.lblRECEBIMENTO);
            this.SecPANEL1.Controls.Add(this.cboRECEBIMENTO);
            this.SecPANEL1.Controls.Add(this.chkNIVEIS);
            this.SecPANEL1.Controls.Add(this.btnSALVAR);
            this.SecPANEL1.Controls.Add(this.btnCANCELAR);
            this.SecPANEL1.Location = new System.Drawing.Point(12, 60);
            this.SecPANEL1.Name = "SecPANEL1";
            this.SecPANEL1.Size = new System.Drawing.Size(340, 365);
            this.SecPANEL1.TabIndex = 0;
            // 
            // lblEMAIL
            // 
            this.lblEMAIL.AutoSize = true;
            this.lblEMAIL.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblEMAIL.Location = new System.Drawing.Point(14, 17);
            this.lblEMAIL.Name = "lblEMAIL";
            this.lblEMAIL.Text = "E-mail";
            // 
            // txtEMAIL
            // 
            this.txtEMAIL.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.txtEMAIL.Location = new System.Drawing.Point(14, 33);
            this.txtEMAIL.Name = "txtEMAIL";
            this.txtEMAIL.Size = new System.Drawing.Size(220, 21);
            this.txtEMAIL.TabIndex = 1;
            // 
            // lblSENHA
            // 
            this.lblSENHA.AutoSize = true;
            this.lblSENHA.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblSENHA.Location = new System.Drawing.Point(14, 60);
            this.lblSENHA.Name = "lblSENHA";
            this.lblSENHA.Text = "Senha";
            // 
            // txtSENHA
            // 
            this.txtSENHA.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.txtSENHA.Location = new System.Drawing.Point(14, 76);
            this.txtSENHA.Name = "txtSENHA";
            this.txtSENHA.Size = new System.Drawing.Size(220, 21);
            this.txtSENHA.TabIndex = 2;
            this.txtSENHA.PasswordChar = '*';
            // 
            // btnENTRAR
            // 
            this.btnENTRAR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.btnENTRAR.Location = new System.Drawing.Point(242, 77);
            this.btnENTRAR.Name = "btnENTRAR";
            this.btnENTRAR.Size = new System.Drawing.Size(84, 20);
            this.btnENTRAR.TabIndex = 3;
            this.btnENTRAR.Text = "Entrar";
            this.btnENTRAR.UseVisualStyleBackColor = true;
            this.btnENTRAR.Click += new System.EventHandler(this.btnENTRAR_Click);
            // 
            // lblUSUARIO
            // 
            this.lblUSUARIO.AutoSize = true;
            this.lblUSUARIO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblUSUARIO.Location = new System.Drawing.Point(14, 103);
            this.lblUSUARIO.Name = "lblUSUARIO";
            this.lblUSUARIO.Text = "";
            // 
            // lblBANCO
            // 
            this.lblBANCO.AutoSize = true;
            this.lblBANCO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblBANCO.Location = new System.Drawing.Point(14, 124);
            this.lblBANCO.Name = "lblBANCO";
            this.lblBANCO.Text = "Banco de dados";
            // 
            // cboBANCO
            // 
            this.cboBANCO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboBANCO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.cboBANCO.Location = new System.Drawing.Point(14, 140);
            this.cboBANCO.Name = "cboBANCO";
            this.cboBANCO.Size = new System.Drawing.Size(312, 21);
            this.cboBANCO.TabIndex = 4;
            this.cboBANCO.SelectedIndexChanged += new System.EventHandler(this.cboBANCO_SelectedIndexChanged);
            // 
            // lblEQUIPAMENTO
            // 
            this.lblEQUIPAMENTO.AutoSize = true;
            this.lblEQUIPAMENTO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblEQUIPAMENTO.Location = new System.Drawing.Point(14, 167);
            this.lblEQUIPAMENTO.Name = "lblEQUIPAMENTO";
            this.lblEQUIPAMENTO.Text = "Equipamento";
            // 
            // cboEQUIPAMENTO
            // 
            this.cboEQUIPAMENTO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboEQUIPAMENTO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.cboEQUIPAMENTO.Location = new System.Drawing.Point(14, 183);
            this.cboEQUIPAMENTO.Name = "cboEQUIPAMENTO";
            this.cboEQUIPAMENTO.Size = new System.Drawing.Size(312, 21);
            this.cboEQUIPAMENTO.TabIndex = 5;
            // 
            // lblENVIO
            // 
            this.lblENVIO.AutoSize = true;
            this.lblENVIO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblENVIO.Location = new System.Drawing.Point(14, 210);
            this.lblENVIO.Name = "lblENVIO";
            this.lblENVIO.Text = "Método de envio";
            // 
            // cboENVIO
            // 
            this.cboENVIO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboENVIO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.cboENVIO.Location = new System.Drawing.Point(14, 226);
            this.cboENVIO.Name = "cboENVIO";
            this.cboENVIO.Size = new System.Drawing.Size(312, 21);
            this.cboENVIO.TabIndex = 6;
            this.cboENVIO.Items.AddRange(new object[] { "Enviar diretamente ao equipamento", "Enviar ao banco de dados do gateway" });
            // 
            // lblRECEBIMENTO
            // 
            this.lblRECEBIMENTO.AutoSize = true;
            this.lblRECEBIMENTO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblRECEBIMENTO.Location = new System.Drawing.Point(14, 253);
            this.lblRECEBIMENTO.Name = "lblRECEBIMENTO";
            this.lblRECEBIMENTO.Text = "Método de recebimento";
            // 
            // cboRECEBIMENTO
            // 
            this.cboRECEBIMENTO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboRECEBIMENTO.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.cboRECEBIMENTO.Location = new System.Drawing.Point(14, 269);
            this.cboRECEBIMENTO.Name = "cboRECEBIMENTO";
            this.cboRECEBIMENTO.Size = new System.Drawing.Size(312, 21);
            this.cboRECEBIMENTO.TabIndex = 7;
            this.cboRECEBIMENTO.Items.AddRange(new object[] { "Receber diretamente do equipamento", "Receber batidas do banco de dados do gateway" });
            // 
            // chkNIVEIS
            // 
            this.chkNIVEIS.AutoSize = true;
            this.chkNIVEIS.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.chkNIVEIS.Location = new System.Drawing.Point(14, 300);
            this.chkNIVEIS.Name = "chkNIVEIS";
            this.chkNIVEIS.TabIndex = 8;
            this.chkNIVEIS.Text = "Usar níveis para separar empresas";
            this.chkNIVEIS.UseVisualStyleBackColor = true;
            // 
            // btnSALVAR
            // 
            this.btnSALVAR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.btnSALVAR.Location = new System.Drawing.Point(152, 330);
            this.btnSALVAR.Name = "btnSALVAR";
            this.btnSALVAR.Size = new System.Drawing.Size(84, 20);
            this.btnSALVAR.TabIndex = 9;
            this.btnSALVAR.Text = "Salvar";
            this.btnSALVAR.UseVisualStyleBackColor = true;
            this.btnSALVAR.Click += new System.EventHandler(this.btnSALVAR_Click);
            // 
            // btnCANCELAR
            // 
            this.btnCANCELAR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.btnCANCELAR.Location = new System.Drawing.Point(242, 330);
            this.btnCANCELAR.Name = "btnCANCELAR";
            this.btnCANCELAR.Size = new System.Drawing.Size(84, 20);
            this.btnCANCELAR.TabIndex = 10;
            this.btnCANCELAR.Text = "Cancelar";
            this.btnCANCELAR.UseVisualStyleBackColor = true;
            this.btnCANCELAR.Click += new System.EventHandler(this.btnCANCELAR_Click);
            // 
            // lblSTATUS
            // 
            this.lblSTATUS.AutoSize = true;
            this.lblSTATUS.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblSTATUS.Location = new System.Drawing.Point(184, 30);
            this.lblSTATUS.Name = "lblSTATUS";
            this.lblSTATUS.Text = "Configurações";
            // 
            // lblTITULO
            // 
            this.lblTITULO.AutoSize = true;
            this.lblTITULO.Font = new System.Drawing.Font("Verdana", 11.25F, System.Drawing.FontStyle.Bold);
            this.lblTITULO.Location = new System.Drawing.Point(12, 26);
            this.lblTITULO.Name = "lblTITULO";
            this.lblTITULO.Text = "Comunicação |";
            // 
            // frmCONFIG
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(235)))), ((int)(((byte)(240)))), ((int)(((byte)(246)))));
            this.ClientSize = new System.Drawing.Size(364, 437);
            this.Controls.Add(this.SecPANEL1);
            this.Controls.Add(this.lblSTATUS);
            this.Controls.Add(this.lblTITULO);
            this.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(83)))), ((int)(((byte)(85)))), ((int)(((byte)(100)))));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "frmCONFIG";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ZennoVel";
            this.Load += new System.EventHandler(this.frmCONFIG_Load);
            this.SecPANEL1.ResumeLayout(false);
            this.SecPANEL1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal Galnelia.ControlsNet.secPANEL SecPANEL1;
        internal System.Windows.Forms.Label lblEMAIL;
        internal Galnelia.ControlsNet.secTEXT txtEMAIL;
        internal System.Windows.Forms.Label lblSENHA;
        internal Galnelia.ControlsNet.secTEXT txtSENHA;
        internal Galnelia.ControlsNet.secBOTAO btnENTRAR;
        internal System.Windows.Forms.Label lblUSUARIO;
        internal System.Windows.Forms.Label lblBANCO;
        internal Galnelia.ControlsNet.secCOMBOBOX cboBANCO;
        internal System.Windows.Forms.Label lblEQUIPAMENTO;
        internal Galnelia.ControlsNet.secCOMBOBOX cboEQUIPAMENTO;
        internal System.Windows.Forms.Label lblENVIO;
        internal Galnelia.ControlsNet.secCOMBOBOX cboENVIO;
        internal System.Windows.Forms.Label lblRECEBIMENTO;
        internal Galnelia.ControlsNet.secCOMBOBOX cboRECEBIMENTO;
        internal System.Windows.Forms.CheckBox chkNIVEIS;
        internal Galnelia.ControlsNet.secBOTAO btnSALVAR;
        internal Galnelia.ControlsNet.secBOTAO btnCANCELAR;
        internal System.Windows.Forms.Label lblSTATUS;
        internal System.Windows.Forms.Label lblTITULO;
    }
}
