// Stand-in routes for the station's start-up and its client screens (005): login, station
// configuration and version, holidays, server supervision, activity log, client record and
// history, key movements, KEY-ID devices, occurrence read/save, waiting reasons, quick reports,
// client users, and the plain web pages under /in/monitoramento/. State: dados/estacao.json.
// Routes chosen here because the code names none: POST /api/v3/login/, GET /api/v3/estacao/configuracoes/,
// GET /api/v3/versao/, GET /api/v3/imagens/telas/.
using System;
using System.Globalization;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json.Linq;

namespace Servidor
{
    public partial class Servidor
    {
        // ---------------- login, station configuration, version ----------------

        /// <summary>Body: parametros_login; reply: SessaoLogin (codigo 200 with the profile, or the refusal).</summary>
        [Rota("POST", "/api/v3/login/")]
        object Login(Pedido p)
        {
            var b = (JObject)p.Json;
            var u = Colecao("usuarios_sistema").OfType<JObject>().FirstOrDefault(x =>
                string.Equals((string)x["usuario"], (string)b["usuario"], StringComparison.OrdinalIgnoreCase));
            if (u == null || (string)u["senha"] != (string)b["senha"])
                return new { codigo = 401, mensagem = "Usuário ou senha inválidos!" };
            if ((int?)u["ativo"] != 1)
                return new { codigo = 403, mensagem = "Usuário desativado, procure o administrador do sistema!" };
            var perfil = (JObject)u.DeepClone();
            perfil.Remove("senha");
            var sessao = new JObject
            {
                ["codigo"] = 200, ["mensagem"] = "Login efetuado", ["id"] = u["id"], ["usuario"] = u["usuario"],
                ["Token"] = Guid.NewGuid().ToString("N"), ["DataLogin"] = Agora(), ["origem"] = b["origem"] ?? 0,
                ["host"] = b["device_host"], ["device_name"] = b["device_name"], ["perfil_usuario"] = new JArray(perfil),
                ["StatusGeolocation"] = 0, ["latitude"] = "", ["longitude"] = "", ["speed"] = ""
            };
            var registro = (JObject)sessao.DeepClone();
            registro.Remove("perfil_usuario");
            Colecao("sessoes").Add(registro);
            return sessao;
        }

        /// <summary>Raw array with the one configuration row (read as a DataTable, row 0 → tortaren.Configuracoes).</summary>
        [Rota("GET", "/api/v3/estacao/configuracoes/")]
        object Configuracoes(Pedido p) => Colecao("configuracoes");

        /// <summary>resposta_versao: the station version the server distributes; mensagem carries its notes.</summary>
        [Rota("GET", "/api/v3/versao/")]
        object Versao(Pedido p)
        {
            var v = Colecao("versao").FirstOrDefault();
            return v == null ? Envelope(404, "Versão não cadastrada", null) : Envelope(200, (string)v["nota"] ?? "", v);
        }

        /// <summary>_v3._resposta_telas: the screens of TORTAREN Imagens (collection "imagens_telas").</summary>
        [Rota("GET", "/api/v3/imagens/telas/")]
        object ImagensTelas(Pedido p) => Envelope(200, "OK", Colecao("imagens_telas"));

        // ---------------- holidays, supervision, activity log ----------------

        /// <summary>Today's holidays (Data is "dd/MM"), of every wallet or of ?carteira=.</summary>
        [Rota("GET", "/api/feriados/")]
        object Feriados(Pedido p)
        {
            var hoje = DateTime.Now.ToString("dd/MM");
            int.TryParse(p.Query["carteira"], out var carteira);
            return new JArray(Colecao("feriados").Where(f => (string)f["Data"] == hoje
                && (carteira == 0 || (int?)f["carteira"] == 0 || (int?)f["carteira"] == carteira)));
        }

        [Rota("GET", "/API/SupervisaoServidor/")]
        object SupervisaoServidor(Pedido p)
        {
            var s = (JObject)Colecao("supervisao_servidor").FirstOrDefault()?.DeepClone()
                ?? new JObject { ["online"] = true, ["status"] = "" };
            s["data"] = Agora();
            return s;
        }

        [Rota("POST", "/api/log/")]
        object RegistraLog(Pedido p)
        {
            var entrada = (JObject)p.Json;
            var log = Colecao("log");
            entrada["id"] = log.Count + 1;
            entrada["data"] = Agora();
            log.Add(entrada);
            return Envelope(200, "Log registrado", entrada["id"]);
        }

        // ---------------- client record and history ----------------

        [Rota("GET", "/api/v3/cliente/{id}/dados")]
        object ClienteDados(Pedido p)
        {
            var c = Cliente(p.Id("id"));
            return c == null ? Envelope(404, "Cliente " + p.Id("id") + " não encontrado", null) : Envelope(200, "OK", c);
        }

        /// <summary>The client's stored history, with its latest events taken from "eventos".</summary>
        [Rota("GET", "/api/v3/cliente/{id}/historico")]
        object ClienteHistorico(Pedido p)
        {
            var id = p.Id("id");
            if (Cliente(id) == null) return Envelope(404, "Cliente " + id + " não encontrado", null);
            var h = Colecao("historicos").OfType<JObject>().FirstOrDefault(x => (int?)x["id_cliente"] == id);
            return Envelope(200, "OK", new JObject
            {
                ["ultimos_eventos"] = new JArray(Colecao("eventos").Where(e => (int?)e["id_cliente"] == id)
                    .OrderByDescending(e => (DateTime)e["data"]).Take(50)),
                ["historico_manutencoes"] = h?["historico_manutencoes"] ?? new JArray(),
                ["historico_ocorrencias"] = h?["historico_ocorrencias"] ?? new JArray(),
                ["diario"] = h?["diario"] ?? new JArray()
            });
        }

        /// <summary>MovimentacoesChaves: marks the listed key rings of the client as taken out or returned.</summary>
        [Rota("PUT", "/api/v3/chaves/")]
        object MovimentaChaves(Pedido p)
        {
            var m = (JObject)p.Json;
            var c = Cliente((int?)m["id_cliente"] ?? 0);
            if (c == null) return Envelope(404, "Cliente não encontrado", null);
            var itens = (m["_itens"] as JArray ?? new JArray()).Select(i => (string)i["id"]).ToList();
            var molhos = (c["chaveiros"] as JArray ?? new JArray()).Where(k => itens.Contains((string)k["id"])).ToList();
            if (molhos.Count == 0) return Envelope(400, "Nenhum molho de chaves informado", null);
            var retirada = (bool?)m["retirada"] ?? false;
            var movimentacoes = Colecao("movimentacoes_chaves");
            m["id"] = movimentacoes.Count + 1;
            m["data"] = Agora();
            movimentacoes.Add(m);
            foreach (var k in molhos)
            {
                k["retirada"] = k["status"] = retirada;
                k["nome"] = retirada ? m["nome"] : "";
                k["data"] = m["data"];
                k["id_historico"] = m["id"];
            }
            c["cadastro"]["chave_fora_status"] = ((JArray)c["chaveiros"]).Any(k => (bool?)k["retirada"] == true);
            return Envelope(200, retirada ? "Retirada registrada" : "Devolução registrada", m["id"]);
        }

        [Rota("GET", "/API/v2/cliente/usuarios/{id}")]
        object ClienteUsuario(Pedido p)
        {
            var u = Colecao("clientes").SelectMany(c => c["Usuarios"] as JArray ?? new JArray())
                .FirstOrDefault(x => (int?)x["id"] == p.Id("id"));
            return u == null ? Envelope(404, "Usuário não encontrado", null) : Envelope(200, "OK", u);
        }

        // ---------------- KEY-ID (credentials of the client's record in the query) ----------------

        JObject ClienteKeyId(int idCliente, Pedido p)
        {
            var cad = Cliente(idCliente)?["cadastro"];
            return cad != null && (bool?)cad["key_id_ativo"] == true && (string)cad["key_id_usuario"] == p.Query["usuario"]
                && (string)cad["key_id_senha"] == p.Query["senha"] ? (JObject)cad : null;
        }

        [Rota("GET", "/API/keyid/")]
        object KeyIdDispositivos(Pedido p)
        {
            int.TryParse(p.Query["id_cliente"], out var id);
            if (ClienteKeyId(id, p) == null) return "401";
            return new JArray(Colecao("keyid_dispositivos").Where(d => (int?)d["id_cliente"] == id));
        }

        [Rota("PUT", "/API/keyid/")]
        object KeyIdAbrePorta(Pedido p) => KeyIdComando(p, "porta_aberta", "Comando de abertura enviado para ");

        [Rota("POST", "/API/keyid/")]
        object KeyIdBloqueia(Pedido p) => KeyIdComando(p, "bloqueado", "Dispositivo bloqueado: ");

        object KeyIdComando(Pedido p, string campo, string ack)
        {
            int.TryParse(p.Query["id"], out var id);
            var d = Colecao("keyid_dispositivos").FirstOrDefault(x => (int?)x["id"] == id);
            if (d == null) return new JObject { ["erro"] = "Dispositivo " + id + " não encontrado" };
            var cad = ClienteKeyId((int)d["id_cliente"], p);
            if (cad == null) return new JObject { ["erro"] = "Usuário ou senha KEY-ID inválidos" };
            if (campo == "porta_aberta" && (int?)d["bloqueado"] == 1) return new JObject { ["erro"] = "Dispositivo bloqueado" };
            if ((bool?)cad["key_id_envia_comandos"] != true) return new JObject { ["erro"] = "Cliente não permite comandos" };
            d[campo] = 1;
            d["ultima_comunicacao"] = Agora();
            return new JObject { ["ack"] = ack + d["descricao"] };
        }

        // ---------------- occurrences ----------------

        /// <summary>ocorrencia_v3: tables cliente, ocorrencia and historico of one occurrence (the id is the occurrence's).</summary>
        [Rota("GET", "/api/v3/monitoramento/ocorrencias/cliente/{id}")]
        object OcorrenciaV3(Pedido p)
        {
            var id = p.Id("id");
            var oc = Colecao("ocorrencias").OfType<JObject>().FirstOrDefault(o => (int?)o["id"] == id);
            if (oc == null) return Envelope(404, "Ocorrência " + id + " não encontrada", null);
            var cad = Cliente((int)oc["id_cliente"])?["cadastro"];
            if (cad == null) return Envelope(404, "Cliente da ocorrência não encontrado", null);
            var cliente = new JObject();
            foreach (var campo in new[] { "ID", "conta", "nome_fantazia", "razao_social", "endereco", "numero", "bairro", "cidade", "uf", "cep", "palavra_chave" })
                cliente[campo] = cad[campo];
            return Envelope(200, "OK", new JObject
            {
                ["cliente"] = new JArray(cliente), ["ocorrencia"] = new JArray(oc),
                ["historico"] = new JArray(Colecao("ocorrencias_historico").Where(h => (int?)h["id_ocorrencia"] == id))
            });
        }

        /// <summary>{"func":"salvar","host_":…, fields of the occurrence row}: stores the fields.</summary>
        [Rota("PUT", "/api/v2/ocorrencias/")]
        object SalvaOcorrencia(Pedido p)
        {
            var b = (JObject)p.Json;
            if ((string)b["func"] != "salvar") return Envelope(400, "Função desconhecida: " + b["func"], null);
            var oc = Colecao("ocorrencias").OfType<JObject>().FirstOrDefault(o => (int?)o["id"] == (int?)b["id"]);
            if (oc == null) return Envelope(404, "Ocorrência " + b["id"] + " não encontrada", null);
            foreach (var campo in b.Properties().Where(c => c.Name != "func" && c.Name != "host_" && c.Name != "id"))
                oc[campo.Name] = campo.Value;
            var historico = Colecao("ocorrencias_historico");
            historico.Add(new JObject
            {
                ["id"] = historico.Select(h => (int)h["id"]).DefaultIfEmpty(0).Max() + 1, ["id_ocorrencia"] = oc["id"],
                ["data"] = Agora(), ["usuario"] = b["host_"],
                ["descricao"] = (int?)oc["espera"] == 1 ? "Ocorrência em espera: " + oc["observacao_espera"] : "Ocorrência salva"
            });
            return Envelope(200, "Ocorrência salva", oc["id"]);
        }

        /// <summary>Raw array [{id, motivo}].</summary>
        [Rota("GET", "/API/MotivosEspera/")]
        object MotivosEspera(Pedido p) => Colecao("motivos_espera");

        /// <summary>Raw array with the occurrence's row (the older read).</summary>
        [Rota("GET", "/API/ocorrencias/{id}")]
        object OcorrenciaAntiga(Pedido p) =>
            new JArray(Colecao("ocorrencias").Where(o => (int?)o["id"] == p.Id("id")));

        // ---------------- quick reports ----------------

        static readonly int[] HorasIntervalo = { 12, 24, 48, 72, 7 * 24, 15 * 24, 30 * 24 };

        object EventosRelatorio(int idCliente, int intervalo, Func<JToken, bool> filtro)
        {
            var cad = Cliente(idCliente)?["cadastro"];
            if (cad == null) return Envelope(404, "Cliente " + idCliente + " não encontrado", null);
            if ((int?)cad["ativo"] != 1) return Envelope(403, "Cliente desativado", null);
            if (intervalo < 0 || intervalo >= HorasIntervalo.Length) return Envelope(400, "Intervalo inválido", null);
            var desde = DateTime.Now.AddHours(-HorasIntervalo[intervalo]);
            return Envelope(200, "OK", Colecao("eventos").Where(e => (int?)e["id_cliente"] == idCliente && (DateTime)e["data"] >= desde && filtro(e))
                .OrderByDescending(e => (DateTime)e["data"]));
        }

        [Rota("GET", "/api/v2/relatorio/geral/{id_cliente}/{intervalo}")]
        object RelatorioGeral(Pedido p) => EventosRelatorio(p.Id("id_cliente"), p.Id("intervalo"), e => true);

        [Rota("GET", "/api/v2/relatorio/rastreamento/{id_cliente}/{idDevice}/{intervalo}")]
        object RelatorioRastreamento(Pedido p) =>
            EventosRelatorio(p.Id("id_cliente"), p.Id("intervalo"), e => (int?)e["p2p_IDDevice"] == p.Id("idDevice") && (int?)e["StatusGeolocation"] == 200);

        // ---------------- web pages (plain HTML) ----------------

        static string H(object texto) => WebUtility.HtmlEncode(texto is JValue v && v.Value is DateTime d
            ? d.ToString("dd/MM/yyyy HH:mm") : Convert.ToString(texto, CultureInfo.InvariantCulture));

        // Sent as bytes: the core sends strings as text/plain, bytes with no type (browsers sniff the HTML).
        static byte[] Pagina(string titulo, string corpo) => Encoding.UTF8.GetBytes(
            "<!DOCTYPE html><html><head><meta charset=\"utf-8\"><title>" + H(titulo) + "</title></head><body><h1>" + H(titulo) + "</h1>" + corpo + "</body></html>");

        static string Tabela(JToken linha, params string[] campos) =>
            "<table>" + string.Concat(campos.Select(c => "<tr><th>" + H(c) + "</th><td>" + H(linha?[c]) + "</td></tr>")) + "</table>";

        static string Lista(System.Collections.Generic.IEnumerable<string> itens) =>
            itens.Any() ? "<ul>" + string.Concat(itens.Select(i => "<li>" + i + "</li>")) + "</ul>" : "<p>Nenhum registro.</p>";

        /// <summary>?fn=cad|newos|emeisbloqueados|newclient|report_ &amp;id=&lt;operator&gt; &amp;cid= / idCliente= / IDDispotivo=</summary>
        [Rota("GET", "/in/monitoramento/entrar.aspx")]
        object Entrar(Pedido p)
        {
            int.TryParse(p.Query["cid"] ?? p.Query["idCliente"], out var cid);
            var c = Cliente(cid);
            var operador = H(NomeUsuario(int.TryParse(p.Query["id"], out var u) ? u : 0));
            switch (p.Query["fn"])
            {
                case "cad":
                    if (c == null) return Pagina("Cliente não encontrado", "");
                    return Pagina("Cadastro - " + c["cadastro"]["conta"] + " " + c["cadastro"]["nome_fantazia"],
                        Tabela(c["cadastro"], "conta", "nome_fantazia", "razao_social", "endereco", "numero", "bairro", "cidade", "uf", "cep", "email")
                        + "<h2>Usuários</h2>" + Lista((c["Usuarios"] as JArray ?? new JArray()).Select(x => H(x["nome_completo"]) + " - " + H(x["funcao"])))
                        + "<p>Operador: " + operador + "</p>");
                case "newos":
                    if (c == null) return Pagina("Cliente não encontrado", "");
                    return Pagina("Nova ordem de serviço - " + c["cadastro"]["nome_fantazia"],
                        "<form action=\"#OSCriada\"><p>Operador: " + operador + "</p><textarea name=\"descricao\"></textarea><button>Criar</button></form>");
                case "emeisbloqueados":
                    return Pagina("EMEIs bloqueados", Lista(Colecao("emeis_bloqueados").Select(x => H(x["EMEI"]))));
                case "newclient":
                    return Pagina("Configurar módulo " + H(p.Query["IDDispotivo"]),
                        "<form action=\"#ModuloConfigurado\"><p>Operador: " + operador + "</p><button>Configurar</button></form>");
                case "report_":
                    if (c == null) return Pagina("Cliente não encontrado", "");
                    return Pagina("Relatório - " + c["cadastro"]["nome_fantazia"], Lista(Colecao("eventos")
                        .Where(e => (int?)e["id_cliente"] == cid).OrderByDescending(e => (DateTime)e["data"])
                        .Select(e => H(e["data"]) + " " + H(e["Descricao_evento"]))));
            }
            return Pagina("Função desconhecida: " + p.Query["fn"], "");
        }

        [Rota("GET", "/in/monitoramento/view_ocorrencia.aspx")]
        object PaginaOcorrencia(Pedido p)
        {
            int.TryParse(p.Query["id"], out var id);
            var oc = Colecao("ocorrencias").FirstOrDefault(o => (int?)o["id"] == id)
                ?? Colecao("historicos").SelectMany(h => h["historico_ocorrencias"] as JArray ?? new JArray()).FirstOrDefault(o => (int?)o["id"] == id);
            if (oc == null) return Pagina("Ocorrência " + id + " não encontrada", "");
            return Pagina("Ocorrência " + id, Tabela(oc, "conta", "nome_cliente", "data_inicio", "tipo", "tipo_ocorrencia", "status", "descricao", "comentario_operador")
                + Lista(Colecao("ocorrencias_historico").Where(h => (int?)h["id_ocorrencia"] == id)
                    .Select(h => H(h["data"]) + " " + H(h["usuario"]) + ": " + H(h["descricao"]))));
        }

        /// <summary>An order of service: the maintenance entries of the clients' history.</summary>
        [Rota("GET", "/in/monitoramento/view_os.aspx")]
        object PaginaOS(Pedido p)
        {
            int.TryParse(p.Query["id"], out var id);
            var os = Colecao("historicos").SelectMany(h => h["historico_manutencoes"] as JArray ?? new JArray()).FirstOrDefault(o => (int?)o["id"] == id);
            return os == null ? Pagina("Ordem de serviço " + id + " não encontrada", "")
                : Pagina("Ordem de serviço " + id, Tabela(os, "data_entrada", "classe", "urgencia", "status_", "nome"));
        }

        /// <summary>The occurrence's photos; each links to the same page with #&lt;fotoId&gt;.</summary>
        [Rota("GET", "/in/monitoramento/fotos_ocorrencia.aspx")]
        object PaginaFotosOcorrencia(Pedido p)
        {
            int.TryParse(p.Query["id"], out var id);
            return Pagina("Fotos da ocorrência " + id, ListaFotos(Colecao("fotos_ocorrencias").Where(f => (int?)f["id_ocorrencia"] == id), "fotos/ocorrencias"));
        }

        /// <summary>Each photo links to its page with #&lt;id&gt; and shows /imagens/&lt;pasta&gt;/&lt;id&gt;.jpg.</summary>
        static string ListaFotos(System.Collections.Generic.IEnumerable<JToken> fotos, string pasta) =>
            Lista(fotos.Select(f => "<a href=\"#" + H(f["id"]) + "\"><img src=\"/imagens/" + pasta + "/" + H(f["id"]) + ".jpg\" alt=\"" + H(f["descricao"]) + "\"></a>"));

        /// <summary>The client's photos or plans (its "fotos" / "plantas"); each links to the same page with #&lt;id&gt;.</summary>
        [Rota("GET", "/in/monitoramento/fotos_cliente.aspx")]
        [Rota("GET", "/in/monitoramento/plantas_cliente.aspx")]
        object PaginaFotosCliente(Pedido p)
        {
            int.TryParse(p.Query["id"], out var id);
            var pasta = p.Caminho.Contains("plantas") ? "plantas" : "fotos";
            return Pagina((pasta == "fotos" ? "Fotos" : "Plantas") + " do cliente " + id, ListaFotos(Cliente(id)?[pasta] as JArray ?? new JArray(), pasta + "/clientes"));
        }

        [Rota("GET", "/in/monitoramento/mapa_tatico/index.html")]
        object MapaTatico(Pedido p) =>
            Pagina("Mapa tático", Lista(Colecao("clientes").Select(c => c["cadastro"])
                .Select(c => H(c["conta"]) + " " + H(c["nome_fantazia"]) + " (" + H(c["latitude"]) + ", " + H(c["longitude"]) + ")")));
    }
}
