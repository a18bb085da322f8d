namespace ConfigEstacao
{
	partial class Form1
	{
		private System.ComponentModel.IContainer components = null;

		private System.Windows.Forms.Label label1;

		private System.Windows.Forms.Label label2;

		private System.Windows.Forms.CheckBox checkBox_estacao;

		private System.Windows.Forms.CheckBox checkBox_imagens;

		private System.Windows.Forms.CheckBox checkBox_runtime;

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
			this.label2 = new System.Windows.Forms.Label();
			this.checkBox_estacao = new System.Windows.Forms.CheckBox();
			this.checkBox_imagens = new System.Windows.Forms.CheckBox();
			this.checkBox_runtime = new System.Windows.Forms.CheckBox();
			this.button_avancar = new System.Windows.Forms.Button();
			this.button_cancelar = new System.Windows.Forms.Button();
			base.SuspendLayout();
			this.label1.AutoSize = true;
			this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
			this.label1.Location = new System.Drawing.Point(278, 24);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(330, 16);
			this.label1.TabIndex = 11;
			this.label1.Text = "Assistente de Configuração da Estação";
			this.label2.BackColor = System.Drawing.SystemColors.Window;
			this.label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.label2.Location = new System.Drawing.Point(281, 56);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(546, 106);
			this.label2.TabIndex = 12;
			this.label2.Text = "Este assistente baixa e instala os pacotes da Estação de Monitoramento na pasta de instalação." + System.Environment.NewLine + System.Environment.NewLine + "Marque os pacotes que deseja instalar e clique em Avançar.";
			this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.checkBox_estacao.AutoSize = true;
			this.checkBox_estacao.Location = new System.Drawing.Point(281, 184);
			this.checkBox_estacao.Name = "checkBox_estacao";
			this.checkBox_estacao.Size = new System.Drawing.Size(200, 17);
			this.checkBox_estacao.TabIndex = 16;
			this.checkBox_estacao.Text = "Recursos da Estação de Monitoramento";
			this.checkBox_estacao.UseVisualStyleBackColor = true;
			this.checkBox_estacao.CheckedChanged += new System.EventHandler(checkBox_estacao_CheckedChanged);
			this.checkBox_imagens.AutoSize = true;
			this.checkBox_imagens.Location = new System.Drawing.Point(281, 210);
			this.checkBox_imagens.Name = "checkBox_imagens";
			this.checkBox_imagens.Size = new System.Drawing.Size(200, 17);
			this.checkBox_imagens.TabIndex = 17;
			this.checkBox_imagens.Text = "Módulo de Imagens do TORTAREN";
			this.checkBox_imagens.UseVisualStyleBackColor = true;
			this.checkBox_imagens.CheckedChanged += new System.EventHandler(checkBox_imagens_CheckedChanged);
			this.checkBox_runtime.AutoSize = true;
			this.checkBox_runtime.Location = new System.Drawing.Point(281, 236);
			this.checkBox_runtime.Name = "checkBox_runtime";
			this.checkBox_runtime.Size = new System.Drawing.Size(200, 17);
			this.checkBox_runtime.TabIndex = 18;
			this.checkBox_runtime.Text = "Runtimes";
			this.checkBox_runtime.UseVisualStyleBackColor = true;
			this.checkBox_runtime.CheckedChanged += new System.EventHandler(checkBox_runtime_CheckedChanged);
			this.button_avancar.Image = ConfigEstacao.Properties.Resources.bt_avancar;
			this.button_avancar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.button_avancar.Location = new System.Drawing.Point(735, 353);
			this.button_avancar.Name = "button_avancar";
			this.button_avancar.Size = new System.Drawing.Size(100, 33);
			this.button_avancar.TabIndex = 13;
			this.button_avancar.Text = "Avançar";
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
			base.Controls.Add(this.checkBox_runtime);
			base.Controls.Add(this.checkBox_imagens);
			base.Controls.Add(this.checkBox_estacao);
			base.Controls.Add(this.button_cancelar);
			base.Controls.Add(this.button_avancar);
			base.Controls.Add(this.label2);
			base.Controls.Add(this.label1);
			base.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
			base.Name = "Form1";
			base.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Assistente de Instalação";
			base.ResumeLayout(false);
			base.PerformLayout();
		}
	}
}
