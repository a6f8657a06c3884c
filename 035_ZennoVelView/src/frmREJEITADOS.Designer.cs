namespace ZennoVel.View
{
    partial class frmREJEITADOS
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
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle1 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle2 = new System.Windows.Forms.DataGridViewCellStyle();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmREJEITADOS));
            this.lblSTATUS = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.btnSALVAR = new Galnelia.ControlsNet.secBOTAO();
            this.btnFECHAR = new Galnelia.ControlsNet.secBOTAO();
            this.dgvGRADE = new System.Windows.Forms.DataGridView();
            ((System.ComponentModel.ISupportInitialize)(this.dgvGRADE)).BeginInit();
            this.SuspendLayout();
            // 
            // lblSTATUS
            // 
            this.lblSTATUS.AutoSize = true;
            this.lblSTATUS.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.lblSTATUS.Location = new System.Drawing.Point(12, 30);
            this.lblSTATUS.Name = "lblSTATUS";
            this.lblSTATUS.Size = new System.Drawing.Size(445, 13);
            this.lblSTATUS.TabIndex = 42;
            this.lblSTATUS.Text = "Os seguintes registros não foram enviados pois foram negados pelo sistema";
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Font = new System.Drawing.Font("Verdana", 11.25F, System.Drawing.FontStyle.Bold);
            this.Label1.Location = new System.Drawing.Point(12, 9);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(203, 18);
            this.Label1.TabIndex = 41;
            this.Label1.Text = "Funcionários Rejeitados";
            // 
            // btnSALVAR
            // 
            this.btnSALVAR.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnSALVAR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.btnSALVAR.Location = new System.Drawing.Point(522, 450);
            this.btnSALVAR.Name = "btnSALVAR";
            this.btnSALVAR.Size = new System.Drawing.Size(140, 20);
            this.btnSALVAR.TabIndex = 39;
            this.btnSALVAR.Text = "Salvar em arquivo";
            this.btnSALVAR.UseVisualStyleBackColor = true;
            this.btnSALVAR.Click += new System.EventHandler(this.btnSALVAR_Click);
            // 
            // btnFECHAR
            // 
            this.btnFECHAR.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnFECHAR.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.btnFECHAR.Location = new System.Drawing.Point(668, 450);
            this.btnFECHAR.Name = "btnFECHAR";
            this.btnFECHAR.Size = new System.Drawing.Size(81, 20);
            this.btnFECHAR.TabIndex = 40;
            this.btnFECHAR.Text = "Fechar";
            this.btnFECHAR.UseVisualStyleBackColor = true;
            this.btnFECHAR.Click += new System.EventHandler(this.btnFECHAR_Click);
            // 
            // dgvGRADE
            // 
            this.dgvGRADE.AllowUserToAddRows = false;
            this.dgvGRADE.AllowUserToDeleteRows = false;
            this.dgvGRADE.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.dgvGRADE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.dgvGRADE.BackgroundColor = System.Drawing.Color.White;
            this.dgvGRADE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.dgvGRADE.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal;
            dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle1.BackColor = System.Drawing.Color.Navy;
            dataGridViewCellStyle1.Font = new System.Drawing.Font("Verdana", 8.25F);
            dataGridViewCellStyle1.ForeColor = System.Drawing.Color.White;
            dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dgvGRADE.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle1;
            this.dgvGRADE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dgvGRADE.Cursor = System.Windows.Forms.Cursors.Default;
            dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle2.Font = new System.Drawing.Font("Verdana", 8.25F);
            dataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(83)))), ((int)(((byte)(85)))), ((int)(((byte)(100)))));
            dataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(((int)(((byte)(201)))), ((int)(((byte)(214)))), ((int)(((byte)(231)))));
            dataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(83)))), ((int)(((byte)(85)))), ((int)(((byte)(100)))));
            dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.dgvGRADE.DefaultCellStyle = dataGridViewCellStyle2;
            this.dgvGRADE.GridColor = System.Drawing.Color.FromArgb(((int)(((byte)(201)))), ((int)(((byte)(214)))), ((int)(((byte)(231)))));
            this.dgvGRADE.Location = new System.Drawing.Point(12, 50);
            this.dgvGRADE.MultiSelect = false;
            this.dgvGRADE.Name = "dgvGRADE";
            this.dgvGRADE.ReadOnly = true;
            this.dgvGRADE.RowHeadersVisible = false;
            this.dgvGRADE.RowTemplate.DefaultCellStyle.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.dgvGRADE.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(83)))), ((int)(((byte)(85)))), ((int)(((byte)(100)))));
            this.dgvGRADE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dgvGRADE.Size = new System.Drawing.Size(737, 394);
            this.dgvGRADE.TabIndex = 38;
            // 
            // frmREJEITADOS
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(235)))), ((int)(((byte)(240)))), ((int)(((byte)(246)))));
            this.ClientSize = new System.Drawing.Size(761, 481);
            this.Controls.Add(this.lblSTATUS);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.btnSALVAR);
            this.Controls.Add(this.btnFECHAR);
            this.Controls.Add(this.dgvGRADE);
            this.Font = new System.Drawing.Font("Verdana", 8.25F);
            this.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(83)))), ((int)(((byte)(85)))), ((int)(((byte)(100)))));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.Name = "frmREJEITADOS";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Lista de funcionários rejeitados";
            this.Load += new System.EventHandler(this.frmREJEITADOS_Load);
            ((System.ComponentModel.ISupportInitialize)(this.dgvGRADE)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        internal System.Windows.Forms.Label lblSTATUS;
        internal System.Windows.Forms.Label Label1;
        internal Galnelia.ControlsNet.secBOTAO btnSALVAR;
        internal Galnelia.ControlsNet.secBOTAO btnFECHAR;
        internal System.Windows.Forms.DataGridView dgvGRADE;
    }
}
