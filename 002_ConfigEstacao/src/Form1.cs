using System;
using System.Windows.Forms;

namespace ConfigEstacao
{
	/// <summary>
	/// First wizard step: one check box per package file that Program.Main names; each box sets
	/// its flag in Program.Rodteiro, which Form4 reads to choose what to download.
	/// </summary>
	public partial class Form1 : Form
	{
		public Form1()
		{
			InitializeComponent();
		}

		private void checkBox_estacao_CheckedChanged(object sender, EventArgs e)
		{
			Program.Rodteiro.estacao = checkBox_estacao.Checked;
		}

		private void checkBox_imagens_CheckedChanged(object sender, EventArgs e)
		{
			Program.Rodteiro.tortaren_imagens = checkBox_imagens.Checked;
		}

		private void checkBox_runtime_CheckedChanged(object sender, EventArgs e)
		{
			Program.Rodteiro.runtime = checkBox_runtime.Checked;
		}

		/// <summary>
		/// Hides rather than closes: Application.Run runs on this form, so closing it would end the
		/// wizard.
		/// </summary>
		private void button_avancar_Click(object sender, EventArgs e)
		{
			Object Programadores = new Form3_2();
			((Form3_2)Programadores).Show();
			Hide();
		}

		private void button_cancelar_Click(object sender, EventArgs e)
		{
			if (MessageBox.Show("Tem certeza que deseja cancelar o assistente de configuração do TORTAREN?", "Cancelar", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) == DialogResult.Yes)
			{
				Environment.Exit(0);
			}
		}
	}
}
