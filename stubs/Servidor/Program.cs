// Stand-in for the monitoring server that the station (005), the updater (004) and the setup
// wizard (002) talk to: the real one commands alarm panels and cameras and can't be had here.
// One HTTP program: it keeps its state in memory, seeded from the JSON files in dados/ (each file
// an object whose properties are collections, merged into one), answers the routes written in the
// Rotas_*.cs files, and serves any other path as a file from the files folder. Any Basic auth is
// accepted.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace Servidor
{
    /// <summary>Marks a method of Servidor as the answer to one route; {nome} matches one path segment.</summary>
    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true)]
    public class RotaAttribute : Attribute
    {
        public readonly string Metodo, Caminho;
        public RotaAttribute(string metodo, string caminho) { Metodo = metodo; Caminho = caminho; }
    }

    public class Pedido
    {
        public string Metodo, Caminho, Corpo;
        public NameValueCollection Query;
        public Dictionary<string, string> Parametros = new Dictionary<string, string>();
        public int Porta;
        public JToken Json => string.IsNullOrWhiteSpace(Corpo) ? new JObject() : JToken.Parse(Corpo);
        public int Id(string nome) => int.Parse(Parametros[nome]);
    }

    public partial class Servidor
    {
        public readonly JObject Dados = new JObject();
        public readonly string PastaArquivos;
        readonly HttpListener listener = new HttpListener();
        readonly List<(string metodo, Regex padrao, MethodInfo acao)> rotas = new List<(string, Regex, MethodInfo)>();

        public Servidor(string pastaDados, string pastaArquivos)
        {
            PastaArquivos = pastaArquivos;
            foreach (var arquivo in Directory.GetFiles(pastaDados, "*.json").OrderBy(a => a))
                Dados.Merge(JObject.Parse(File.ReadAllText(arquivo)));
            foreach (var m in GetType().GetMethods(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic))
                foreach (RotaAttribute r in m.GetCustomAttributes(typeof(RotaAttribute), false))
                {
                    var padrao = Regex.Replace(Regex.Escape(r.Caminho.TrimEnd('/')), @"\\\{(\w+)}", "(?<$1>[^/]+)");
                    rotas.Add((r.Metodo, new Regex("^" + padrao + "/?$", RegexOptions.IgnoreCase), m));
                }
        }

        /// <summary>Listens on each port (Mono's listener answers proxied requests only under a wildcard prefix).</summary>
        public void Iniciar(params int[] portas)
        {
            foreach (var p in portas) listener.Prefixes.Add("http://*:" + p + "/");
            listener.Start();
            new Thread(() =>
            {
                while (listener.IsListening)
                {
                    HttpListenerContext ctx;
                    try { ctx = listener.GetContext(); } catch { break; }
                    ThreadPool.QueueUserWorkItem(_ => Atender(ctx));
                }
            }) { IsBackground = true }.Start();
        }

        public void Parar() => listener.Close();

        /// <summary>The collection of the seed data under that name, made empty if missing.</summary>
        public JArray Colecao(string nome)
        {
            if (!(Dados[nome] is JArray a)) Dados[nome] = a = new JArray();
            return a;
        }

        public static object Envelope(int codigo, string mensagem, object dados) => new { codigo, mensagem, dados };

        void Atender(HttpListenerContext ctx)
        {
            var req = ctx.Request;
            object resposta = null;
            int status = 200;
            try
            {
                var pedido = new Pedido
                {
                    Metodo = req.HttpMethod,
                    Caminho = Uri.UnescapeDataString(req.Url.AbsolutePath),
                    Query = req.QueryString,
                    Porta = req.LocalEndPoint.Port,
                    Corpo = new StreamReader(req.InputStream, Encoding.UTF8).ReadToEnd()
                };
                Console.WriteLine(pedido.Metodo + " " + req.Url.PathAndQuery);
                foreach (var (metodo, padrao, acao) in rotas)
                {
                    var m = padrao.Match(pedido.Caminho);
                    if (!m.Success || !metodo.Equals(pedido.Metodo, StringComparison.OrdinalIgnoreCase)) continue;
                    foreach (var nome in padrao.GetGroupNames().Where(n => !char.IsDigit(n[0])))
                        pedido.Parametros[nome] = m.Groups[nome].Value;
                    lock (Dados) resposta = acao.Invoke(this, new object[] { pedido });
                    break;
                }
                if (resposta == null) resposta = Arquivo(pedido.Caminho);
                if (resposta == null) { status = 404; resposta = "404"; }
            }
            catch (Exception e)
            {
                status = 500;
                resposta = (e.InnerException ?? e).Message;
            }
            byte[] corpo = resposta as byte[] ?? Encoding.UTF8.GetBytes(resposta as string ?? JsonConvert.SerializeObject(resposta));
            ctx.Response.StatusCode = status;
            if (!(resposta is byte[])) ctx.Response.ContentType = resposta is string ? "text/plain; charset=utf-8" : "application/json; charset=utf-8";
            ctx.Response.ContentLength64 = corpo.Length;
            try { ctx.Response.OutputStream.Write(corpo, 0, corpo.Length); ctx.Response.Close(); } catch (Exception e) when (e is HttpListenerException || e is IOException) { }
        }

        /// <summary>A file of the files folder, by path, ignoring the case of the names.</summary>
        byte[] Arquivo(string caminho)
        {
            if (PastaArquivos == null) return null;
            var atual = PastaArquivos;
            foreach (var parte in caminho.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries))
            {
                if (parte == "..") return null;
                atual = Directory.Exists(atual) ? Directory.GetFileSystemEntries(atual)
                    .FirstOrDefault(e => Path.GetFileName(e).Equals(parte, StringComparison.OrdinalIgnoreCase)) : null;
                if (atual == null) return null;
            }
            return File.Exists(atual) ? File.ReadAllBytes(atual) : null;
        }
    }

    static class Program
    {
        /// <summary>Servidor.exe [--portas 3001,8080] [--dados pasta] [--arquivos pasta]</summary>
        static void Main(string[] args)
        {
            string Arg(string nome, string padrao)
            {
                var i = Array.IndexOf(args, nome);
                return i >= 0 && i + 1 < args.Length ? args[i + 1] : padrao;
            }
            var pasta = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            var servidor = new Servidor(Arg("--dados", Path.Combine(pasta, "dados")), Arg("--arquivos", null));
            var portas = Arg("--portas", "3001,8080").Split(',').Select(int.Parse).ToArray();
            servidor.Iniciar(portas);
            Console.WriteLine("Servidor ouvindo nas portas " + string.Join(", ", portas));
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
