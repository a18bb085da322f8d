namespace ConfigEstacao
{
	partial class Form4
	{
		private System.ComponentModel.IContainer components = null;

		private System.Windows.Forms.Label label1;

		private System.Windows.Forms.TextBox textBox_status;

		private UserDownloadFile userDownloadFile1;

		private System.Windows.Forms.Label label7;

		private System.Windows.Forms.Button button_avancar;

		private System.Windows.Forms.Button button_cancelar;

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.label1 = new System.Windows.Forms.Label();
			this.textBox_status = new System.Windows.Forms.TextBox();
			this.userDownloadFile1 = new ConfigEstacao.UserDownloadFile();
			this.label7 = new System.Windows.Forms.Label();
			this.button_avancar = new System.Windows.Forms.Button();
			this.button_cancelar = new System.Windows.Forms.Button();
			base.SuspendLayout();
			this.label1.AutoSize = true;
			this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
			this.label1.Location = new System.Drawing.Point(278, 24);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(250, 16);
			this.label1.TabIndex = 11;
			this.label1.Text = "Instalação dos Pacotes da Estação";
			this.textBox_status.BackColor = System.Drawing.SystemColors.Window;
			this.textBox_status.Location = new System.Drawing.Point(281, 56);
			this.textBox_status.Multiline = true;
			this.textBox_status.Name = "textBox_status";
			this.textBox_status.ReadOnly = true;
			this.textBox_status.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
			this.textBox_status.Size = new System.Drawing.Size(546, 220);
			this.textBox_status.TabIndex = 12;
			this.userDownloadFile1.Location = new System.Drawing.Point(281, 290);
			this.userDownloadFile1.Name = "userDownloadFile1";
			this.userDownloadFile1.Size = new System.Drawing.Size(546, 52);
			this.userDownloadFile1.TabIndex = 14;
			this.userDownloadFile1.sattus_download += new ConfigEstacao.UserDownloadFile.UserDownload1_sattus_download(userDownloadFile1_sattus_download);
			this.userDownloadFile1.download_concluido += new ConfigEstacao.UserDownloadFile.UserDownload1_download_concluido(userDownloadFile1_download_concluido);
			this.userDownloadFile1.Erro_download += new ConfigEstacao.UserDownloadFile.UserDownload1_Erro_download(userDownloadFile1_Erro_download);
			this.label7.AutoSize = true;
			this.label7.Location = new System.Drawing.Point(298, 363);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(0, 13);
			this.label7.TabIndex = 21;
			this.button_avancar.Enabled = false;
			this.button_avancar.Image = ConfigEstacao.Properties.Resources.bt_avancar;
			this.button_avancar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.button_avancar.Location = new System.Drawing.Point(735, 353);
			this.button_avancar.Name = "button_avancar";
			this.button_avancar.Size = new System.Drawing.Size(100, 33);
			this.button_avancar.TabIndex = 13;
			this.button_avancar.Text = "Concluir";
			this.button_avancar.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			this.button_avancar.UseVisualStyleBackColor = true;
			this.button_avancar.Click += new System.EventHandler(button_avancar_Click);
			this.button_cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.button_cancelar.Image = ConfigEstacao.Properties.Resources.bt_cancela_32;
			this.button_cancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.button_cancelar.Location = new System.Drawing.Point(629, 353);
			this.button_cancelar.Name = "button_cancelar";
			this.button_cancelar.Size = new System.Drawing.Size(100, 33);
			this.button_cancelar.TabIndex = 15;
			this.button_cancelar.Text = "Cancelar";
			this.button_cancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			this.button_cancelar.UseVisualStyleBackColor = true;
			this.button_cancelar.Click += new System.EventHandler(button_cancelar_Click);
			base.AcceptButton = this.button_avancar;
			base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackgroundImage = ConfigEstacao.Properties.Resources.tela_pequeno;
			base.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
			base.CancelButton = this.button_cancelar;
			base.ClientSize = new System.Drawing.Size(847, 398);
			base.ControlBox = false;
			base.Controls.Add(this.label7);
			base.Controls.Add(this.userDownloadFile1);
			base.Controls.Add(this.button_cancelar);
			base.Controls.Add(this.button_avancar);
			base.Controls.Add(this.textBox_status);
			base.Controls.Add(this.label1);
			base.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
			base.Name = "Form4";
			base.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Assistente de Instalação";
			this.Shown += new System.EventHandler(Form4_Shown);
			base.ResumeLayout(false);
			base.PerformLayout();
		}
	}
}
