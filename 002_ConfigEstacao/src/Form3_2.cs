/*
 * Shows a wizard step with download links for third-party remote programmer software. The link
 * panel starts disabled and is enabled only while the agreement checkbox is checked. Advancing
 * opens Form4 and hides this form. Canceling ends the whole process, but only after a Yes
 * confirmation. Each link hands a web address to the shell, and any failure to start it is written
 * into label7 instead of being thrown.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace ConfigEstacao
{
	public class Form3_2 : Form
	{
		private IContainer components = null;

		private Label label2;

		private Label label1;

		private Button button_avancar;

		private Label label3;

		private Button button_cancelar;

		private CheckBox checkBox_concordar;

		private LinkLabel linkLabel1;

		private LinkLabel linkLabel2;

		private LinkLabel linkLabel3;

		private Panel panel1;

		private Label label5;

		private Label label4;

		private LinkLabel linkLabel4;

		private LinkLabel linkLabel5;

		private Label label6;

		private Label label7;

		public Form3_2()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Hide rather than Close keeps this instance alive in the background while Form4 takes
		/// over the screen.
		/// </summary>
		private void button_avancar_Click(object sender, EventArgs e)
		{
			Object Instalador = new Form4();
			((Form4)Instalador).Show();
			Hide();
		}
		/// <summary>
		/// UseShellExecute lets the operating system open the address with its default handler. An
		/// exception from Start is caught, and its message is shown in label7, which is otherwise
		/// empty.
		/// </summary>
		private void StartURL(string url)
		{
			Process process = new Process();
			try
			{
				process.StartInfo.UseShellExecute = true;
				process.StartInfo.FileName = url;
				process.Start();
			}
			catch (Exception ex)
			{
				label7.Text = ex.Message;
			}
		}
		private void linkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			StartURL("https://jflalarmes.com.br/softwares-drivers/atuais/");
		}

		private void linkLabel2_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			StartURL("https://jflalarmes.com.br/softwares-drivers/atuais/");
		}

		private void linkLabel3_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			StartURL("https://jflalarmes.com.br/softwares-drivers/atuais/");
		}

		private void linkLabel4_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			StartURL("https://www.intelbras.com/pt-br/ajuda-download/download/software-programador-para-centrais-de-alarme-monitoradas-amt-remoto-software");
		}

		private void linkLabel5_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			StartURL("https://www.vetti.com.br/ferramentas/VettiConfig.zip");
		}

		/// <summary>
		/// panel1 follows the checkbox on every change, so unchecking disables the links again. The
		/// notice box appears only on the transition to checked, and its result triggers nothing
		/// further.
		/// </summary>
		private void checkBox_concordar_CheckedChanged(object sender, EventArgs e)
		{
			panel1.Enabled = checkBox_concordar.Checked;
			if (checkBox_concordar.Checked && MessageBox.Show("Baixe e instale os programadores de sua preferencia ou dos equipamento que utiliza em sua base de monitoramento!" + Environment.NewLine + "Duvidas ou dificuldades na instalação destes programas solicite suporte ao seu fornecedor ou ao fabricante.", "Programas de Terceiros", MessageBoxButtons.OK, MessageBoxIcon.Asterisk) == DialogResult.OK)
			{
			}
		}

		private void button_cancelar_Click(object sender, EventArgs e)
		{
			// Environment.Exit(0) terminates the process at once, closing every other open form as
			// well. Answering No leaves the wizard unchanged.
			if (MessageBox.Show("Tem certeza que deseja cancelar o assistente de configuração do TORTAREN?", "Cancelar", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) == DialogResult.Yes)
			{
				Environment.Exit(0);
			}
		}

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
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ConfigEstacao.Form3_2));
			this.label2 = new System.Windows.Forms.Label();
			this.label1 = new System.Windows.Forms.Label();
			this.button_avancar = new System.Windows.Forms.Button();
			this.label3 = new System.Windows.Forms.Label();
			this.button_cancelar = new System.Windows.Forms.Button();
			this.checkBox_concordar = new System.Windows.Forms.CheckBox();
			this.linkLabel1 = new System.Windows.Forms.LinkLabel();
			this.linkLabel2 = new System.Windows.Forms.LinkLabel();
			this.linkLabel3 = new System.Windows.Forms.LinkLabel();
			this.panel1 = new System.Windows.Forms.Panel();
			this.linkLabel5 = new System.Windows.Forms.LinkLabel();
			this.label6 = new System.Windows.Forms.Label();
			this.label5 = new System.Windows.Forms.Label();
			this.label4 = new System.Windows.Forms.Label();
			this.linkLabel4 = new System.Windows.Forms.LinkLabel();
			this.label7 = new System.Windows.Forms.Label();
			this.panel1.SuspendLayout();
			base.SuspendLayout();
			this.label2.BackColor = System.Drawing.SystemColors.Window;
			this.label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.label2.Location = new System.Drawing.Point(281, 56);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(546, 106);
			this.label2.TabIndex = 12;
			this.label2.Text = resources.GetString("label2.Text");
			this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.label1.AutoSize = true;
			this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
			this.label1.Location = new System.Drawing.Point(278, 24);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(373, 16);
			this.label1.TabIndex = 11;
			this.label1.Text = "Programas de Terceiros , (Programadores Remotos)";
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
			this.label3.AutoSize = true;
			this.label3.Location = new System.Drawing.Point(4, 134);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(482, 13);
			this.label3.TabIndex = 14;
			this.label3.Text = "Atenção! Os Fabricantes podem alterar os links de downloads a qualquer momento sem aviso prévio.";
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
			this.checkBox_concordar.AutoSize = true;
			this.checkBox_concordar.Location = new System.Drawing.Point(281, 165);
			this.checkBox_concordar.Name = "checkBox_concordar";
			this.checkBox_concordar.Size = new System.Drawing.Size(132, 17);
			this.checkBox_concordar.TabIndex = 16;
			this.checkBox_concordar.Text = "Li e aceito e concordo";
			this.checkBox_concordar.UseVisualStyleBackColor = true;
			this.checkBox_concordar.CheckedChanged += new System.EventHandler(checkBox_concordar_CheckedChanged);
			this.linkLabel1.AutoSize = true;
			this.linkLabel1.Location = new System.Drawing.Point(161, 17);
			this.linkLabel1.Name = "linkLabel1";
			this.linkLabel1.Size = new System.Drawing.Size(87, 13);
			this.linkLabel1.TabIndex = 17;
			this.linkLabel1.TabStop = true;
			this.linkLabel1.Text = "Programador JFL";
			this.linkLabel1.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(linkLabel1_LinkClicked);
			this.linkLabel2.AutoSize = true;
			this.linkLabel2.Location = new System.Drawing.Point(3, 17);
			this.linkLabel2.Name = "linkLabel2";
			this.linkLabel2.Size = new System.Drawing.Size(152, 13);
			this.linkLabel2.TabIndex = 18;
			this.linkLabel2.TabStop = true;
			this.linkLabel2.Text = "Programador Linha Monitorada";
			this.linkLabel2.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(linkLabel2_LinkClicked);
			this.linkLabel3.AutoSize = true;
			this.linkLabel3.Location = new System.Drawing.Point(254, 17);
			this.linkLabel3.Name = "linkLabel3";
			this.linkLabel3.Size = new System.Drawing.Size(163, 13);
			this.linkLabel3.TabIndex = 19;
			this.linkLabel3.TabStop = true;
			this.linkLabel3.Text = "Programador M300 e M300/Ultra";
			this.linkLabel3.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(linkLabel3_LinkClicked);
			this.panel1.Controls.Add(this.linkLabel5);
			this.panel1.Controls.Add(this.label6);
			this.panel1.Controls.Add(this.label5);
			this.panel1.Controls.Add(this.label3);
			this.panel1.Controls.Add(this.label4);
			this.panel1.Controls.Add(this.linkLabel4);
			this.panel1.Controls.Add(this.linkLabel2);
			this.panel1.Controls.Add(this.linkLabel3);
			this.panel1.Controls.Add(this.linkLabel1);
			this.panel1.Enabled = false;
			this.panel1.Location = new System.Drawing.Point(281, 184);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(543, 163);
			this.panel1.TabIndex = 20;
			this.linkLabel5.AutoSize = true;
			this.linkLabel5.Location = new System.Drawing.Point(4, 105);
			this.linkLabel5.Name = "linkLabel5";
			this.linkLabel5.Size = new System.Drawing.Size(61, 13);
			this.linkLabel5.TabIndex = 24;
			this.linkLabel5.TabStop = true;
			this.linkLabel5.Text = "Vetti Config";
			this.linkLabel5.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(linkLabel5_LinkClicked);
			this.label6.AutoSize = true;
			this.label6.Location = new System.Drawing.Point(3, 88);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(28, 13);
			this.label6.TabIndex = 23;
			this.label6.Text = "Vetti";
			this.label5.AutoSize = true;
			this.label5.Location = new System.Drawing.Point(3, 44);
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(47, 13);
			this.label5.TabIndex = 22;
			this.label5.Text = "Intelbras";
			this.label4.AutoSize = true;
			this.label4.Location = new System.Drawing.Point(4, 2);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(64, 13);
			this.label4.TabIndex = 21;
			this.label4.Text = "JFL Alarmes";
			this.linkLabel4.AutoSize = true;
			this.linkLabel4.Location = new System.Drawing.Point(4, 61);
			this.linkLabel4.Name = "linkLabel4";
			this.linkLabel4.Size = new System.Drawing.Size(70, 13);
			this.linkLabel4.TabIndex = 20;
			this.linkLabel4.TabStop = true;
			this.linkLabel4.Text = "AMT Remoto";
			this.linkLabel4.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(linkLabel4_LinkClicked);
			this.label7.AutoSize = true;
			this.label7.Location = new System.Drawing.Point(298, 373);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(0, 13);
			this.label7.TabIndex = 21;
			base.AcceptButton = this.button_avancar;
			base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackgroundImage = ConfigEstacao.Properties.Resources.tela_pequeno;
			base.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
			base.CancelButton = this.button_cancelar;
			base.ClientSize = new System.Drawing.Size(847, 398);
			base.ControlBox = false;
			base.Controls.Add(this.label7);
			base.Controls.Add(this.panel1);
			base.Controls.Add(this.checkBox_concordar);
			base.Controls.Add(this.button_cancelar);
			base.Controls.Add(this.button_avancar);
			base.Controls.Add(this.label2);
			base.Controls.Add(this.label1);
			base.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
			base.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
			base.Name = "Form3_2";
			base.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Assistente de Instalação";
			this.panel1.ResumeLayout(false);
			this.panel1.PerformLayout();
			base.ResumeLayout(false);
			base.PerformLayout();
		}
	}
}
