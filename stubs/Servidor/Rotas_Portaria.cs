// Stand-in routes for the station's (005) gatehouse and side windows: the client's visitors and
// service providers (search, register), the parties of a condominium and their guests, the
// operator's notifications (tray icon), the registration of a client's trip departure/return
// (clientes[].cadastro.viajando and the trip notes) and the PTZ commands of a camera, applied to a
// pan/tilt/zoom position kept per camera. Data: dados/portaria.json plus the "clientes" collection.
using System;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace Servidor
{
    public partial class Servidor
    {
        JObject ClientePortaria(int id) =>
            Colecao("clientes").OfType<JObject>().FirstOrDefault(c => (int?)c["cadastro"]?["ID"] == id);

        static bool Contem(JToken v, string busca, params string[] campos) =>
            busca.Length == 0 || campos.Any(c => ((string)v[c] ?? "").IndexOf(busca, StringComparison.OrdinalIgnoreCase) >= 0);

        // ---------------- visitors and guests ----------------

        /// <summary>Visitors and providers of the client (not party guests); ?busca filters by name, document, company or flat.</summary>
        [Rota("GET", "/api/v3/portaria/visitantes/{id}")]
        object Visitantes(Pedido p)
        {
            var id = p.Id("id");
            if (ClientePortaria(id) == null) return Envelope(404, "Cliente " + id + " não encontrado", null);
            var busca = (p.Query["busca"] ?? "").Trim();
            var lista = Colecao("visitantes").Where(v => (int?)v["id_cliente"] == id && (bool?)v["convidado"] != true
                && Contem(v, busca, "nome", "documento", "cpf", "empresa", "apto")).OrderBy(v => (string)v["nome"]).ToList();
            return Envelope(200, lista.Count + " visitante(s)", lista);
        }

        /// <summary>Body: Portaria.visitante. Stores it with a new id and returns it.</summary>
        [Rota("POST", "/api/v3/portaria/visitantes/")]
        object NovoVisitante(Pedido p)
        {
            var v = (JObject)p.Json;
            if (string.IsNullOrWhiteSpace((string)v["nome"])) return Envelope(400, "Informe o nome do visitante!", null);
            if (ClientePortaria((int?)v["id_cliente"] ?? 0) == null) return Envelope(404, "Cliente " + v["id_cliente"] + " não encontrado", null);
            var visitantes = Colecao("visitantes");
            v["id"] = visitantes.Select(x => (int?)x["id"] ?? 0).DefaultIfEmpty(0).Max() + 1;
            v["convidado"] = false;
            visitantes.Add(v);
            return Envelope(200, "Visitante cadastrado", v);
        }

        /// <summary>The client's parties that are not cancelled, soonest first.</summary>
        [Rota("GET", "/api/v3/portaria/festas/{id}")]
        object Festas(Pedido p)
        {
            var id = p.Id("id");
            if (ClientePortaria(id) == null) return Envelope(404, "Cliente " + id + " não encontrado", null);
            var lista = Colecao("festas").Where(f => (int?)f["id_cliente"] == id && (bool?)f["cancelado"] != true)
                .OrderBy(f => (DateTime)f["data_evento"]).ToList();
            return Envelope(200, lista.Count + " festa(s)", lista);
        }

        /// <summary>The guests of one party; ?busca as for the visitors.</summary>
        [Rota("GET", "/api/v3/portaria/festas/{id}/convidados")]
        object Convidados(Pedido p)
        {
            var id = p.Id("id");
            if (!Colecao("festas").Any(f => (int?)f["id"] == id)) return Envelope(404, "Festa " + id + " não encontrada", null);
            var busca = (p.Query["busca"] ?? "").Trim();
            var lista = Colecao("visitantes").Where(v => (bool?)v["convidado"] == true && (int?)v["id_festa"] == id
                && Contem(v, busca, "nome", "documento", "cpf")).OrderBy(v => (string)v["nome"]).ToList();
            return Envelope(200, lista.Count + " convidado(s)", lista);
        }

        // ---------------- notifications ----------------

        /// <summary>The notifications of the user and those for every user (id_usuario 0), newest first.</summary>
        [Rota("GET", "/api/v3/notificacoes/{id}")]
        object Notificacoes(Pedido p)
        {
            var id = p.Id("id");
            var lista = Colecao("notificacoes").Where(n => (int?)n["id_usuario"] == id || (int?)n["id_usuario"] == 0)
                .OrderByDescending(n => (DateTime)n["data"]).ToList();
            return Envelope(200, lista.Count + " notificação(ões)", lista);
        }

        // ---------------- trips ----------------

        /// <summary>Body {viajando, id_usuario, observacao, host}: sets the client's flag; a return/departure also ends the trip notes.</summary>
        [Rota("PUT", "/api/v3/cliente/{id}/viagem")]
        object Viagem(Pedido p)
        {
            var id = p.Id("id");
            var cliente = ClientePortaria(id);
            if (cliente == null) return Envelope(404, "Cliente " + id + " não encontrado", null);
            var corpo = (JObject)p.Json;
            var viajando = (bool?)corpo["viajando"] ?? false;
            var agora = DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss");
            var cadastro = (JObject)cliente["cadastro"];
            cadastro["viajando"] = viajando;
            if (!viajando)
            {
                cadastro["viajando_ate"] = "";
                foreach (var nota in (cliente["notas"] as JArray ?? new JArray()).Where(n => (bool?)n["viagem"] == true && (bool?)n["mostra_na_tela"] == true))
                {
                    nota["mostra_na_tela"] = false;
                    nota["fim"] = agora;
                }
            }
            var veranista = (bool?)cadastro["veranista"] == true;
            var registro = veranista ? (viajando ? "Chegada do veranista" : "Partida do veranista") : (viajando ? "Saída para viagem" : "Retorno de viagem");
            var viagens = Colecao("viagens");
            viagens.Add(new JObject
            {
                ["id"] = viagens.Count + 1, ["id_cliente"] = id, ["data"] = agora, ["viajando"] = viajando, ["registro"] = registro,
                ["id_usuario"] = corpo["id_usuario"], ["observacao"] = corpo["observacao"], ["host"] = corpo["host"]
            });
            return Envelope(200, registro + " registrado: " + cadastro["conta"] + " " + cadastro["nome_fantazia"], cadastro);
        }

        // ---------------- PTZ ----------------

        static readonly string[] ComandosPtz = { "cima", "baixo", "esquerda", "direita", "zoom_mais", "zoom_menos", "home" };

        /// <summary>Body {id_camera, comando, velocidade, ...}: moves the camera's pan (-180..180), tilt (-90..90) or zoom (1..20).</summary>
        [Rota("PUT", "/api/v3/imagens/ptz/")]
        object Ptz(Pedido p)
        {
            var c = (JObject)p.Json;
            var idCamera = (int?)c["id_camera"] ?? 0;
            var comando = (string)c["comando"] ?? "";
            var camera = Colecao("clientes").SelectMany(cl => cl["imagens"] as JArray ?? new JArray())
                .SelectMany(d => d["cameras"] as JArray ?? new JArray()).FirstOrDefault(x => (int?)x["id"] == idCamera);
            if (camera == null) return Envelope(404, "Câmera " + idCamera + " não encontrada", null);
            if ((bool?)camera["PTZ"] != true) return Envelope(400, "Câmera " + camera["descricao"] + " não tem PTZ!", null);
            if (!ComandosPtz.Contains(comando)) return Envelope(400, "Comando PTZ inválido: " + comando, null);

            var posicoes = Colecao("ptz_posicoes");
            var pos = posicoes.OfType<JObject>().FirstOrDefault(x => (int?)x["id_camera"] == idCamera);
            if (pos == null) posicoes.Add(pos = new JObject { ["id_camera"] = idCamera, ["pan"] = 0, ["tilt"] = 0, ["zoom"] = 1 });
            int v = Math.Max(1, Math.Min(8, (int?)c["velocidade"] ?? 1)), pan = (int)pos["pan"], tilt = (int)pos["tilt"], zoom = (int)pos["zoom"];
            switch (comando)
            {
                case "cima": tilt += 5 * v; break;
                case "baixo": tilt -= 5 * v; break;
                case "direita": pan += 5 * v; break;
                case "esquerda": pan -= 5 * v; break;
                case "zoom_mais": zoom++; break;
                case "zoom_menos": zoom--; break;
                default: pan = tilt = 0; zoom = 1; break;
            }
            pos["pan"] = Math.Max(-180, Math.Min(180, pan));
            pos["tilt"] = Math.Max(-90, Math.Min(90, tilt));
            pos["zoom"] = Math.Max(1, Math.Min(20, zoom));
            return Envelope(200, camera["descricao"] + ": pan " + pos["pan"] + "°, tilt " + pos["tilt"] + "°, zoom " + pos["zoom"] + "x", pos);
        }
    }
}
