// Stand-in for the Microsoft.Web.WebView2 renderer (the Edge-based browser control), which can't
// run here. It holds only the members the station (005) uses: the WinForms control WebView2 and the
// Core types. It renders nothing. It keeps Source and, for each navigation, raises
// NavigationStarting, SourceChanged and NavigationCompleted with the URL on the UI thread, after the
// caller returns, as the real control does, so the station's handlers run.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;
using Microsoft.Web.WebView2.Core;

namespace Microsoft.Web.WebView2.Core
{
    public class CoreWebView2Environment
    {
        private CoreWebView2Environment() { }

        // The renderer is present whenever this stand-in is: its version.
        public static string GetAvailableBrowserVersionString(string browserExecutableFolder = null)
        {
            return typeof(CoreWebView2Environment).Assembly.GetName().Version.ToString();
        }
    }

    public class CoreWebView2
    {
        private readonly WinForms.WebView2 _controle;

        internal CoreWebView2(WinForms.WebView2 controle) { _controle = controle; }

        public string Source { get; internal set; } = "about:blank";

        // Nothing is rendered, so no page ever sets a status bar text.
        public string StatusBarText => "";

        public void Navigate(string uri)
        {
            var destino = new Uri(uri, UriKind.Absolute);
            _controle.Executar(() =>
            {
                var inicio = new CoreWebView2NavigationStartingEventArgs(destino.AbsoluteUri);
                _controle.OnNavigationStarting(inicio);
                if (inicio.Cancel)
                {
                    _controle.OnNavigationCompleted(new CoreWebView2NavigationCompletedEventArgs(false));
                    return;
                }
                Source = destino.AbsoluteUri;
                _controle.DefinirSource(destino);
                _controle.OnSourceChanged(new CoreWebView2SourceChangedEventArgs(true));
                _controle.OnNavigationCompleted(new CoreWebView2NavigationCompletedEventArgs(true));
            });
        }
    }

    public class CoreWebView2InitializationCompletedEventArgs : EventArgs
    {
        internal CoreWebView2InitializationCompletedEventArgs(Exception erro) { InitializationException = erro; }
        public bool IsSuccess => InitializationException == null;
        public Exception InitializationException { get; }
    }

    public class CoreWebView2NavigationStartingEventArgs : EventArgs
    {
        internal CoreWebView2NavigationStartingEventArgs(string uri) { Uri = uri; }
        public string Uri { get; }
        public bool Cancel { get; set; }
    }

    public class CoreWebView2NavigationCompletedEventArgs : EventArgs
    {
        internal CoreWebView2NavigationCompletedEventArgs(bool sucesso) { IsSuccess = sucesso; }
        public bool IsSuccess { get; }
    }

    public class CoreWebView2SourceChangedEventArgs : EventArgs
    {
        internal CoreWebView2SourceChangedEventArgs(bool novoDocumento) { IsNewDocument = novoDocumento; }
        public bool IsNewDocument { get; }
    }
}

namespace Microsoft.Web.WebView2.WinForms
{
    public class CoreWebView2CreationProperties
    {
        public string BrowserExecutableFolder { get; set; }
        public string UserDataFolder { get; set; }
        public string Language { get; set; }
        public string AdditionalBrowserArguments { get; set; }
    }

    public class WebView2 : Control, ISupportInitialize
    {
        private Uri _source;
        private bool _emInicializacao;
        private bool _inicioImplicito;
        private TaskCompletionSource<object> _inicio;

        public CoreWebView2 CoreWebView2 { get; private set; }
        public CoreWebView2CreationProperties CreationProperties { get; set; }
        public Color DefaultBackgroundColor { get => BackColor; set => BackColor = value; }
        public double ZoomFactor { get; set; } = 1.0;
        public bool AllowExternalDrop { get; set; } = true;

        public event EventHandler<CoreWebView2InitializationCompletedEventArgs> CoreWebView2InitializationCompleted;
        public event EventHandler<CoreWebView2NavigationStartingEventArgs> NavigationStarting;
        public event EventHandler<CoreWebView2NavigationCompletedEventArgs> NavigationCompleted;
        public event EventHandler<CoreWebView2SourceChangedEventArgs> SourceChanged;

        // Setting Source navigates; before the core exists it starts it (once the control has a
        // handle) and the core then navigates to Source.
        public Uri Source
        {
            get => _source;
            set
            {
                if (value == null) throw new ArgumentNullException(nameof(value));
                _source = value;
                if (CoreWebView2 != null)
                {
                    if (CoreWebView2.Source != value.AbsoluteUri) CoreWebView2.Navigate(value.AbsoluteUri);
                }
                else if (!_emInicializacao) PedirInicio();
            }
        }

        public Task EnsureCoreWebView2Async(CoreWebView2Environment environment = null)
        {
            if (_inicio != null) return _inicio.Task;
            _inicio = new TaskCompletionSource<object>();
            Executar(() =>
            {
                CoreWebView2 = new CoreWebView2(this);
                CoreWebView2InitializationCompleted?.Invoke(this, new CoreWebView2InitializationCompletedEventArgs(null));
                _inicio.SetResult(null);
                if (_source != null) CoreWebView2.Navigate(_source.AbsoluteUri);
            });
            return _inicio.Task;
        }

        public void BeginInit() { _emInicializacao = true; }

        public void EndInit()
        {
            _emInicializacao = false;
            if (_source != null && CoreWebView2 == null) PedirInicio();
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (_inicioImplicito) EnsureCoreWebView2Async();
        }

        private void PedirInicio()
        {
            _inicioImplicito = true;
            if (IsHandleCreated) EnsureCoreWebView2Async();
        }

        // Runs the action later on the caller's UI thread (as the real control's events come),
        // or at once where there is no UI thread.
        internal void Executar(Action acao)
        {
            var contexto = SynchronizationContext.Current;
            if (contexto != null) contexto.Post(_ => acao(), null);
            else acao();
        }

        internal void DefinirSource(Uri destino) { _source = destino; }
        internal void OnNavigationStarting(CoreWebView2NavigationStartingEventArgs e) => NavigationStarting?.Invoke(this, e);
        internal void OnNavigationCompleted(CoreWebView2NavigationCompletedEventArgs e) => NavigationCompleted?.Invoke(this, e);
        internal void OnSourceChanged(CoreWebView2SourceChangedEventArgs e) => SourceChanged?.Invoke(this, e);
    }
}
