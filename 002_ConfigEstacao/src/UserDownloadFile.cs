/*
 * Downloads one URL into a local file on a BackgroundWorker thread and shows its size, speed and
 * percent. start stores the title, address and destination, then launches DoWork. DoWork reads the
 * response in chunks and marshals each progress update to the UI thread through Invoke. It
 * finishes by invoking DownloadComplete. Callers learn the outcome through three events: status
 * text, completion (carrying the control's Name), and error messages.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Net;
using System.Windows.Forms;

namespace ConfigEstacao
{
    public class UserDownloadFile : UserControl
    {
        public delegate void UserDownload1_sattus_download(string status_);
        public delegate void UserDownload1_download_concluido(string id_controle);
        public delegate void UserDownload1_Erro_download(string mensagem_);


        /// <summary>
        /// These signatures let AlterarTextos and DownloadComplete be passed to Control.Invoke, so
        /// labels and the progress bar are only touched on the UI thread.
        /// </summary>
        public delegate void AlterarTextosSafe(long length, int position, int percent, double speed);

        public delegate void DownloadCompletoSafe(bool cancelled);

        public Panel Panel1;

        public Label lblstat;

        public Label lblspd;

        public Label Label3;

        public Label lblsize;

        public Label Label2;

        public ProgressBar ProgressBar1;

        public BackgroundWorker BackgroundWorker1;

        public string whereToSave = "";

        public string url = "";

        public string titulo = "";

        public bool cancelled = false;

        private IContainer components = null;

        public UserDownloadFile()
        {
            InitializeComponent();
            InitializeBackgroundWorker();
        }

        public void InitializeBackgroundWorker()
        {
            BackgroundWorker1.DoWork += new DoWorkEventHandler(BackgroundWorker1_DoWork);
        }

        public event UserDownload1_sattus_download sattus_download;
        public event UserDownload1_download_concluido download_concluido;
        public event UserDownload1_Erro_download Erro_download;


        /// <summary>
        /// RunWorkerAsync throws InvalidOperationException while the worker is still busy, so the
        /// next start must wait until the current download ends.
        /// </summary>
        public void start(string titulo_, string url_, string destino)
        {
            titulo = titulo_;
            url = url_;
            whereToSave = destino;
            BackgroundWorker1.RunWorkerAsync();
        }
        /// <summary>
        /// Runs on the UI thread. Example: a length of 2048000 and a position of 1024000 at 50
        /// percent produce "1000 KB of 2000KB (50 %)". A speed of exactly 0 shows "Calculando...".
        /// percent must stay within the bar's range, which defaults to 0 to 100, or setting Value
        /// throws.
        /// </summary>
        public void AlterarTextos(long length, int position, int percent, double speed)
        {
            Label2.Text = titulo;
            lblsize.Text = Math.Round((double)(length / 1024), 2) + " KB";
            lblstat.Text = Math.Round((double)(position / 1024), 2) + " KB of " + Math.Round((double)(length / 1024), 2) + "KB (" + percent + " %)";
            if (speed == 0.0)
            {
                lblspd.Text = "Calculando...";
            }
            else
            {
                lblspd.Text = Math.Round(speed, 2) + " KB/s";
            }
            ProgressBar1.Value = percent;
        }

        public void BackgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                WebResponse webResponse;
                try
                {
                    WebRequest webRequest = WebRequest.Create(url);
                    webResponse = webRequest.GetResponse();
                }
                catch (Exception ex)
                {
                    // This event is raised from the worker thread, so its handlers run there. The
                    // download is then reported through DownloadComplete as cancelled.
                    Erro_download?.Invoke("Um erro ocorreu durante o download do arquivo. :\r\n  " + ex);
                    DownloadCompletoSafe invokeMethod = DownloadComplete;
                    Invoke(invokeMethod, true);
                    return;
                }

                long contentLength = webResponse.ContentLength;
                AlterarTextosSafe invokeMethod2 = AlterarTextos;
                // The first update shows the total size with position, percent and speed all at
                // zero, so the speed label reads "Calculando...".
                Invoke(invokeMethod2, contentLength, 0, 0, 0.0);
                FileStream fileStream = new FileStream(whereToSave, FileMode.Create);
                int num = 0;
                Stopwatch stopwatch = new Stopwatch();
                double speed = -1.0;
                int num2 = 0;
                while (true)
                {
                    if (BackgroundWorker1.CancellationPending)
                    {
                        break;
                    }
                    stopwatch.Start();
                    byte[] array = new byte[4095];
                    // Read returns 0 at the end of the stream. The progress update is sent before
                    // that check, so the last position reached is displayed before the loop exits.
                    int num3 = webResponse.GetResponseStream().Read(array, 0, array.Length);
                    num += num3;
                    // Example: 8190 bytes read of 16380 gives 50.
                    int percent = (int)((double)num / (double)contentLength * 100.0);
                    Invoke(invokeMethod2, contentLength, num, percent, speed);
                    if (num3 == 0)
                    {
                        break;
                    }
                    fileStream.Write(array, 0, num3);
                    stopwatch.Stop();
                    num2++;
                    // The stopwatch accumulates time across five chunks before the speed is
                    // recomputed. Example: 40 ms elapsed gives (int)(4095 * 8 / 40) = 819. Until
                    // the first recomputation, the initial -1 is what gets passed on.
                    if (num2 >= 5)
                    {
                        if (stopwatch.ElapsedMilliseconds > 0)
                        {
                            speed = (int)((double)array.Length * 8.0 / (double)stopwatch.ElapsedMilliseconds);
                        }
                        stopwatch.Reset();
                        num2 = 0;
                    }
                }

                webResponse.GetResponseStream().Close();
                fileStream.Close();
                // After a cancellation the partial file is deleted and completion is reported as
                // cancelled, so download_concluido never fires.
                if (BackgroundWorker1.CancellationPending)
                {
                    File.Delete(whereToSave);
                    DownloadCompletoSafe invokeMethod3 = DownloadComplete;
                    Invoke(invokeMethod3, true);
                    return;
                }
                DownloadCompletoSafe invokeMethod4 = DownloadComplete;
                Invoke(invokeMethod4, false);
            }
            catch (Exception ex)
            {
                // This catch covers errors from creating the file or reading and writing it.
                // DownloadComplete is not invoked on this path, so the progress bar keeps its last
                // value.
                Erro_download?.Invoke("Run DoWork "+ ex.Message);
            }
        }

        /// <summary>
        /// Reached through Invoke, so it runs on the UI thread. The success message reuses the last
        /// size and speed label texts. Passing this.Name lets an owner with several of these
        /// controls tell which one finished. The bar is reset in both outcomes.
        /// </summary>
        public void DownloadComplete(bool cancelled)
        {
            if (cancelled)
            {
                sattus_download?.Invoke(titulo + "Download Cancelado!");
            }
            else
            {
                sattus_download?.Invoke(titulo + " - "+ lblsize.Text+ " ( "+ lblspd.Text+")" + "  - Download realizado com sucesso.");
                download_concluido?.Invoke(this.Name);
            }
            ProgressBar1.Value = 0;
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
            Panel1 = new System.Windows.Forms.Panel();
            lblstat = new System.Windows.Forms.Label();
            lblspd = new System.Windows.Forms.Label();
            Label3 = new System.Windows.Forms.Label();
            lblsize = new System.Windows.Forms.Label();
            Label2 = new System.Windows.Forms.Label();
            ProgressBar1 = new System.Windows.Forms.ProgressBar();
            BackgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            Panel1.SuspendLayout();
            SuspendLayout();
            Panel1.Controls.Add(lblstat);
            Panel1.Controls.Add(lblspd);
            Panel1.Controls.Add(Label3);
            Panel1.Controls.Add(lblsize);
            Panel1.Controls.Add(Label2);
            Panel1.Controls.Add(ProgressBar1);
            Panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            Panel1.Location = new System.Drawing.Point(0, 0);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(610, 52);
            Panel1.TabIndex = 1;
            lblstat.AutoSize = true;
            lblstat.BackColor = System.Drawing.Color.Transparent;
            lblstat.Font = new System.Drawing.Font("Microsoft Sans Serif", 7f);
            lblstat.Location = new System.Drawing.Point(291, 5);
            lblstat.Name = "lblstat";
            lblstat.Size = new System.Drawing.Size(34, 13);
            lblstat.TabIndex = 16;
            lblstat.Text = "lblstat";
            lblspd.AutoSize = true;
            lblspd.Font = new System.Drawing.Font("Microsoft Sans Serif", 7f);
            lblspd.Location = new System.Drawing.Point(212, 5);
            lblspd.Name = "lblspd";
            lblspd.Size = new System.Drawing.Size(34, 13);
            lblspd.TabIndex = 15;
            lblspd.Text = "lblspd";
            Label3.AutoSize = true;
            Label3.Font = new System.Drawing.Font("Microsoft Sans Serif", 7f);
            Label3.Location = new System.Drawing.Point(150, 5);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(62, 13);
            Label3.TabIndex = 14;
            Label3.Text = "Velocidade:";
            lblsize.AutoSize = true;
            lblsize.Font = new System.Drawing.Font("Microsoft Sans Serif", 7f);
            lblsize.Location = new System.Drawing.Point(112, 5);
            lblsize.Name = "lblsize";
            lblsize.Size = new System.Drawing.Size(35, 13);
            lblsize.TabIndex = 13;
            lblsize.Text = "lblsize";
            Label2.AutoSize = true;
            Label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 7f);
            Label2.Location = new System.Drawing.Point(4, 5);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(107, 13);
            Label2.TabIndex = 12;
            Label2.Text = "Tamanho do Arquivo:";
            ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom;
            ProgressBar1.Location = new System.Drawing.Point(0, 30);
            ProgressBar1.Name = "ProgressBar1";
            ProgressBar1.Size = new System.Drawing.Size(610, 22);
            ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous;
            ProgressBar1.TabIndex = 11;
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(Panel1);
            Name = "UserDownloadFile";
            Size = new System.Drawing.Size(610, 52);
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            ResumeLayout(false);
        }
    }
}
