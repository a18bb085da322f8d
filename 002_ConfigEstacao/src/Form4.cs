using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.IO.Compression;
using System.Windows.Forms;

namespace ConfigEstacao
{
	/// <summary>
	/// Installer step: downloads the packages chosen in Form1, one after the other, with
	/// userDownloadFile1 from the repository in the url_pacotes setting into the installation
	/// folder, extracts the .zip packages there and starts the .msi.
	/// </summary>
	public partial class Form4 : Form
	{
		private List<string> pacotes = new List<string>();

		private int atual = -1;

		private bool erro = false;

		/// <summary>
		/// The wizard's own folder: CommitVC starts ConfigEstacao.exe from the station's
		/// installation folder.
		/// </summary>
		private string pasta_instalacao = AppDomain.CurrentDomain.BaseDirectory;

		public Form4()
		{
			InitializeComponent();
			userDownloadFile1.BackgroundWorker1.RunWorkerCompleted += new RunWorkerCompletedEventHandler(BackgroundWorker1_RunWorkerCompleted);
		}

		private void Form4_Shown(object sender, EventArgs e)
		{
			if (Program.Rodteiro.estacao)
			{
				pacotes.Add(Program.Rodteiro._Resources_file);
			}
			if (Program.Rodteiro.tortaren_imagens)
			{
				pacotes.Add(Program.Rodteiro._Resources_Setup_Imagens);
			}
			if (Program.Rodteiro.runtime)
			{
				pacotes.Add(Program.Rodteiro._RunTimes_files);
			}
			proximo_pacote();
		}

		/// <summary>
		/// Starts the next chosen package, or says that all is done. Runs on the form's thread after
		/// the control's worker has finished, because start throws while the worker is busy.
		/// </summary>
		private void proximo_pacote()
		{
			atual++;
			if (atual < pacotes.Count)
			{
				userDownloadFile1.start(pacotes[atual], ConfigEstacao.Properties.Settings.Default.url_pacotes + pacotes[atual], Path.Combine(pasta_instalacao, pacotes[atual]));
				return;
			}
			label7.Text = erro ? "Instalação concluída com erros." : "Instalação concluída.";
			escrever(label7.Text);
			button_avancar.Enabled = true;
		}

		/// <summary>
		/// The control raises Erro_download on its worker thread; the text box is written on the
		/// form's thread.
		/// </summary>
		private void escrever(string texto)
		{
			if (InvokeRequired)
			{
				Invoke(new Action<string>(escrever), texto);
				return;
			}
			textBox_status.AppendText(texto + Environment.NewLine);
		}

		private void userDownloadFile1_sattus_download(string status_)
		{
			escrever(status_);
		}

		private void userDownloadFile1_Erro_download(string mensagem_)
		{
			erro = true;
			escrever(mensagem_);
		}

		/// <summary>
		/// A .zip package is extracted into the installation folder, overwriting older files; a .msi
		/// is opened by the shell, which starts its installer.
		/// </summary>
		private void userDownloadFile1_download_concluido(string id_controle)
		{
			string arquivo = userDownloadFile1.whereToSave;
			try
			{
				if (arquivo.EndsWith(".zip", StringComparison.OrdinalIgnoreCase))
				{
					using (ZipArchive zip = ZipFile.OpenRead(arquivo))
					{
						foreach (ZipArchiveEntry entrada in zip.Entries)
						{
							string destino = Path.Combine(pasta_instalacao, entrada.FullName);
							Directory.CreateDirectory(Path.GetDirectoryName(destino));
							if (entrada.Name != "")
							{
								entrada.ExtractToFile(destino, true);
							}
						}
					}
					escrever(userDownloadFile1.titulo + " - Arquivos extraídos em " + pasta_instalacao);
				}
				else
				{
					Process process = new Process();
					process.StartInfo.UseShellExecute = true;
					process.StartInfo.FileName = arquivo;
					process.Start();
					escrever(userDownloadFile1.titulo + " - Instalador iniciado.");
				}
			}
			catch (Exception ex)
			{
				erro = true;
				escrever(userDownloadFile1.titulo + " - Erro na instalação: " + ex.Message);
			}
		}

		private void BackgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
		{
			proximo_pacote();
		}

		/// <summary>
		/// Environment.Exit ends the whole process, including the hidden wizard forms.
		/// </summary>
		private void button_avancar_Click(object sender, EventArgs e)
		{
			Environment.Exit(0);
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
