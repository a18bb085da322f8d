// Stand-in routes for the lists of the station's main window (005, class MDI, MDI.Carregamentos.vb): the
// occurrence tree (parameters and open occurrences), the live events, the status tabs (faults,
// panels without their periodic test, disarmed areas, imaging devices, IP/GPRS connections,
// radios, stays, keys out of the central) and an area's schedule. Every answer is read from the
// seed collections ("clientes", "ocorrencias", "eventos", "permanencias", ...) when asked, so
// changes made by the other routes show up here.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace Servidor
{
    public partial class Servidor
    {
        /// <summary>Cadastro and each alarm panel of every client.</summary>
        IEnumerable<(JObject cadastro, JObject painel)> MonitoramentoPaineis() =>
            from cl in Colecao("clientes").OfType<JObject>()
            from pa in (cl["paineis_alarme"] as JArray ?? new JArray()).OfType<JObject>()
            select ((JObject)cl["cadastro"], pa);

        static DateTime MonitoramentoData(JToken t) =>
            DateTime.TryParse((string)t, CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) ? d : DateTime.MinValue;

        /// <summary>"HH:mm" as minutes of the day ("24:00" is 1440).</summary>
        static int MonitoramentoMinutos(JToken t)
        {
            var partes = ((string)t).Split(':');
            return int.Parse(partes[0]) * 60 + int.Parse(partes[1]);
        }

        static string MonitoramentoTexto(DateTime d) => d.ToString("yyyy-MM-ddTHH:mm:ss");

        static string MonitoramentoPeriodo(TimeSpan t) =>
            (t.Days > 0 ? t.Days + " dia(s), " : "") + t.Hours + "h " + t.Minutes + "m";

        [Rota("GET", "/api/v3/monitoramento/parametros_ocorrencias/")]
        object ParametrosOcorrencias(Pedido p) =>
            Envelope(200, "OK", new JObject { ["status"] = Colecao("status_ocorrencias"), ["tipos"] = Colecao("tipos_ocorrencias") });

        /// <summary>Open occurrences (not finished), with the client's key and maintenance state.</summary>
        [Rota("GET", "/api/v3/monitoramento/ocorrencias/")]
        object OcorrenciasAbertas(Pedido p)
        {
            var clientes = Colecao("clientes").OfType<JObject>().ToDictionary(c => (int)c["cadastro"]["ID"]);
            var lista = new JArray();
            foreach (var o in Colecao("ocorrencias").OfType<JObject>()
                         .Where(o => (int?)o["concluida"] != 1 && (int?)o["status"] != 12)
                         .OrderBy(o => MonitoramentoData(o["data"])))
            {
                var oc = (JObject)o.DeepClone();
                if (clientes.TryGetValue((int)o["id_cliente"], out var cl))
                {
                    var cad = cl["cadastro"];
                    oc["StatusCliente"] = new JObject
                    {
                        ["observacao"] = cad["em_observacao"] ?? false,
                        ["manutencao"] = cad["manutencao"] ?? false,
                        ["manutencao_andamento"] = cad["manutencao_andamento"] ?? false,
                        ["chaves"] = cad["chaves"] ?? false,
                        ["chaves_fora"] = (cl["chaveiros"] as JArray ?? new JArray()).Any(c => (bool?)c["retirada"] == true),
                        ["vistoria_com_chave"] = cad["vistoria_com_chave"] ?? false,
                        ["ronda_com_chave"] = cad["ronda_com_chave"] ?? false
                    };
                }
                lista.Add(oc);
            }
            return Envelope(200, "OK", lista);
        }

        /// <summary>?ultimo=N: the events after id N (the last 100 when N is 0); ?id_cliente=X: that client's last 50.</summary>
        [Rota("GET", "/api/v3/monitoramento/eventos/")]
        object Eventos(Pedido p)
        {
            var eventos = Colecao("eventos").OfType<JObject>().OrderBy(e => (int)e["id"]).ToList();
            if (int.TryParse(p.Query["id_cliente"], out var idCliente))
                eventos = eventos.Where(e => (int?)e["id_cliente"] == idCliente).ToList();
            int.TryParse(p.Query["ultimo"], out var ultimo);
            eventos = eventos.Where(e => (int)e["id"] > ultimo).ToList();
            var limite = p.Query["id_cliente"] != null ? 50 : 100;
            var lista = new JArray();
            foreach (var e in eventos.Skip(Math.Max(0, eventos.Count - limite)))
            {
                var ev = (JObject)e.DeepClone();
                ev["p2p_alarmPicUrl"] = (string)ev["p2p_alarmPicUrl"] ?? "";
                lista.Add(ev);
            }
            return Envelope(200, "OK", lista);
        }

        // Panel fault flags (the same ones the station's status icons read) and their texts.
        static readonly (string flag, string data, string texto)[] FalhasPainel =
        {
            ("falha_linha", "data_status_falha_linha", "Linha telefônica"),
            ("status_saida_auxiliar", "data_status_saida_auxiliar", "Saída auxiliar"),
            ("status_curto", "date_status_curto", "Curto"),
            ("status_AC_teclado", "date_status_AC_teclado", "Teclado sem AC"),
            ("status_supervisao_sensor", "date_status_supervisao_sensor", "Supervisão de sensor"),
            ("status_falha_barramento", "data_status_falha_barramento", "Barramento"),
            ("status_falha_tamper", "data_status_falha_tamper", "Tamper"),
            ("status_falha_teclado", "data_status_falha_teclado", "Teclado"),
        };

        /// <summary>Panels with an active fault flag, or without AC, battery or siren.</summary>
        [Rota("GET", "/api/v3/monitoramento/falhas/")]
        object Falhas(Pedido p)
        {
            var lista = new JArray();
            foreach (var (cad, pa) in MonitoramentoPaineis())
            {
                var ativas = FalhasPainel.Where(f => (bool?)pa[f.flag] == true).ToList();
                var textos = ativas.Select(f => f.texto).ToList();
                if ((bool?)pa["ac"] == false) textos.Add("Falta de AC");
                if ((bool?)pa["bat"] == false) textos.Add("Bateria");
                if ((bool?)pa["sirene"] == false) textos.Add("Sirene");
                if (textos.Count == 0) continue;
                // The latest date of an active flag; AC, battery and siren carry none, so the panel's last event.
                var data = ativas.Count > 0 ? ativas.Max(f => MonitoramentoData(pa[f.data])) : MonitoramentoData(pa["ultimo_evento"]);
                lista.Add(new JObject
                {
                    ["id"] = cad["ID"], ["data_falha"] = MonitoramentoTexto(data), ["conta"] = cad["conta"],
                    ["nome_fantazia"] = cad["nome_fantazia"], ["falhas"] = string.Join(", ", textos)
                });
            }
            return Envelope(200, "OK", lista);
        }

        /// <summary>Panels whose last periodic test is more than 24 hours old.</summary>
        [Rota("GET", "/api/v3/monitoramento/sem_comunicacao/")]
        object SemComunicacao(Pedido p)
        {
            var lista = new JArray();
            foreach (var (cad, pa) in MonitoramentoPaineis().OrderBy(x => MonitoramentoData(x.painel["ultimo_teste"])))
            {
                var teste = MonitoramentoData(pa["ultimo_teste"]);
                var periodo = DateTime.Now - teste;
                if (periodo.TotalHours <= 24) continue;
                lista.Add(new JObject
                {
                    ["id"] = cad["ID"], ["conta"] = cad["conta"], ["nome_fantazia"] = cad["nome_fantazia"],
                    ["ultimo_teste"] = MonitoramentoTexto(teste), ["periodo_sem_comunicacao"] = MonitoramentoPeriodo(periodo)
                });
            }
            return Envelope(200, "OK", lista);
        }

        /// <summary>Active areas of the panels that are disarmed (status 0).</summary>
        [Rota("GET", "/api/v3/monitoramento/desarmados/")]
        object Desarmados(Pedido p)
        {
            var lista = new JArray();
            foreach (var (cad, pa) in MonitoramentoPaineis())
                foreach (var a in (pa["Areas"] as JArray ?? new JArray()).OfType<JObject>()
                             .Where(a => (bool?)a["ativa_painel"] != false && (int?)a["status"] == 0))
                    lista.Add(new JObject
                    {
                        ["id"] = cad["ID"], ["conta"] = cad["conta"], ["nome_fantazia"] = cad["nome_fantazia"],
                        ["particao"] = a["area"] + " - " + a["descricao"], ["ultimo_acesso"] = a["ultimo_acesso"] ?? "",
                        ["ultimo_usuario"] = a["ultimo_usuario_nome"] ?? "", ["status_"] = a["status"]
                    });
            return Envelope(200, "OK", lista);
        }

        /// <summary>Every imaging device of every client, in the shape of the station's Device (id = the client).</summary>
        IEnumerable<JObject> MonitoramentoDispositivos() =>
            from cl in Colecao("clientes").OfType<JObject>()
            from d in (cl["imagens"] as JArray ?? new JArray()).OfType<JObject>()
            select new JObject
            {
                ["id"] = cl["cadastro"]["ID"], ["id_cliente"] = cl["cadastro"]["ID"], ["ID_device"] = d["id"],
                ["conta"] = cl["cadastro"]["conta"], ["nome_fantazia"] = cl["cadastro"]["nome_fantazia"],
                ["descricao"] = d["descricao"], ["frabricante"] = d["fabricante_descricao"] ?? "",
                ["p2p_device_type"] = d["modelo_descricao"] ?? "", ["p2p_device_serial"] = d["p2p_deviceSerial"] ?? "",
                ["p2p_defence"] = d["p2p_defence"] ?? false, ["status_conexao"] = d["status_conexao"] ?? 0,
                ["p2p_status_monitoramento"] = d["status_monitoramento"] ?? 0,
                ["p2p_deviceVersion"] = d["p2p_deviceVersion"] ?? "", ["p2p_plataforma"] = (string)d["p2p_id_plataforma"] ?? ""
            };

        /// <summary>Devices with monitoring configured (status_monitoramento not 0) and disarmed (no defence).</summary>
        [Rota("GET", "/api/v3/imagens/desarmados/")]
        object ImagensDesarmados(Pedido p) =>
            Envelope(200, "OK", MonitoramentoDispositivos().Where(d => (int)d["p2p_status_monitoramento"] != 0 && !(bool)d["p2p_defence"]));

        [Rota("GET", "/api/v3/imagens/dispositivos/")]
        object ImagensDispositivos(Pedido p) => Envelope(200, "OK", MonitoramentoDispositivos());

        /// <summary>Panels with an IP or GPRS module; status 0 pending, 1 disconnected, 2 connected.</summary>
        [Rota("GET", "/api/v3/monitoramento/conexoes_ip/")]
        object ConexoesIP(Pedido p)
        {
            var textos = new[] { "Pendente", "Desconectado", "Conectado" };
            var lista = new JArray();
            foreach (var (cad, pa) in MonitoramentoPaineis().Where(x => (bool?)x.painel["ip"] == true || (bool?)x.painel["gprs"] == true))
            {
                var status = (int?)pa["status_conexao_ip"] ?? 0;
                lista.Add(new JObject
                {
                    ["id"] = cad["ID"], ["conta"] = cad["conta"], ["nome_fantazia"] = cad["nome_fantazia"],
                    ["empresa_nome"] = cad["empresa"] ?? "", ["empresa_cidade"] = cad["cidade_empresa"] ?? "",
                    ["ultima_conexao"] = pa["ultima_conexao"], ["tipo_modulo_ip"] = pa["central_fabricante"] ?? "",
                    ["modelo"] = pa["central"] ?? "", ["versao"] = pa["software"] ?? "", ["host"] = pa["host"] ?? "",
                    ["operadora"] = pa["operadora_nome"] ?? "", ["status_conexao"] = textos[Math.Max(0, Math.Min(2, status))],
                    ["via"] = pa["via_conexao"] ?? 0, ["canal_ip"] = pa["canal_ip"] ?? 0, ["sim_card"] = pa["sim_card"] ?? 0,
                    ["nivel_sinal"] = pa["gprs_nivel_sinal"] ?? 0, ["status"] = status
                });
            }
            return Envelope(200, "OK", lista);
        }

        /// <summary>Radio modules ("radios", by id_cliente) with their client's account and portfolio.</summary>
        [Rota("GET", "/api/v3/monitoramento/radios/")]
        object Radios(Pedido p)
        {
            var clientes = Colecao("clientes").OfType<JObject>().ToDictionary(c => (int)c["cadastro"]["ID"], c => (JObject)c["cadastro"]);
            var lista = new JArray();
            foreach (var r in Colecao("radios").OfType<JObject>())
            {
                if (!clientes.TryGetValue((int)r["id_cliente"], out var cad)) continue;
                lista.Add(new JObject
                {
                    ["id"] = cad["ID"], ["conta"] = cad["conta"], ["nome_fantazia"] = cad["nome_fantazia"], ["carteira"] = cad["carteira"] ?? 0,
                    ["ultima_comunicacao"] = r["ultima_comunicacao"], ["radio_fabricante"] = r["radio_fabricante"],
                    ["radio_modelo"] = r["radio_modelo"], ["radio_frequancia"] = r["radio_frequancia"],
                    ["falha_radio"] = r["falha_radio"], ["sinal"] = r["sinal"]
                });
            }
            return Envelope(200, "OK", lista);
        }

        /// <summary>Stays ("permanencias", added by the occurrence action) still running, with the minutes left.</summary>
        [Rota("GET", "/api/v3/monitoramento/permanencias/")]
        object Permanencias(Pedido p)
        {
            var lista = new JArray();
            foreach (var pe in Colecao("permanencias").OfType<JObject>())
            {
                var fim = MonitoramentoData(pe["inicio_permanencia"]).AddMinutes((int?)pe["tempo_permanencia"] ?? 0);
                var restante = fim - DateTime.Now;
                if (restante <= TimeSpan.Zero) continue;
                var linha = (JObject)pe.DeepClone();
                linha["tempo_permanencia"] = pe["tempo_permanencia"] + " min";
                linha["tempo_restante"] = MonitoramentoPeriodo(restante);
                lista.Add(linha);
            }
            return Envelope(200, "OK", lista);
        }

        /// <summary>Key rings taken out (retirada) of every client, with the movement that took them.</summary>
        [Rota("GET", "/api/v3/chaves/fora/")]
        object ChavesFora(Pedido p)
        {
            var movimentos = Colecao("movimentacoes_chaves").OfType<JObject>().ToList();
            var lista = new JArray();
            foreach (var cl in Colecao("clientes").OfType<JObject>())
                foreach (var c in (cl["chaveiros"] as JArray ?? new JArray()).OfType<JObject>().Where(c => (bool?)c["retirada"] == true))
                {
                    var mov = movimentos.LastOrDefault(m => (bool?)m["retirada"] == true &&
                        (m["_itens"] as JArray ?? new JArray()).Any(i => (string)i["id"] == (string)c["id"]));
                    int.TryParse((string)c["numero"], out var numero);
                    lista.Add(new JObject
                    {
                        ["id_chaves"] = c["id"], ["id_cliente"] = cl["cadastro"]["ID"], ["id_ocorrencia"] = mov?["id_ocorrencia"] ?? 0,
                        ["numeroChave"] = numero, ["observacaoChave"] = c["observacao"] ?? "", ["conta"] = cl["cadastro"]["conta"],
                        ["nome_fantazia"] = cl["cadastro"]["nome_fantazia"], ["nome"] = c["nome"] ?? "",
                        ["observacao"] = mov?["observacao"] ?? "", ["data"] = c["data"]
                    });
                }
            return Envelope(200, "OK", lista);
        }

        /// <summary>
        /// The day's schedule of an area ("agendas": dia 1-7 from Sunday, inicio/fim "HH:mm", status) as
        /// one row per 10-minute slot (0-143) that a period covers.
        /// </summary>
        [Rota("GET", "/api/v3/monitoramento/agenda/{id}/{area}/{dia}")]
        object Agenda(Pedido p)
        {
            var linhas = new JArray();
            foreach (var a in Colecao("agendas").OfType<JObject>().Where(a =>
                         (int)a["id_cliente"] == p.Id("id") && (int)a["area"] == p.Id("area") && (int)a["dia"] == p.Id("dia")))
            {
                var inicio = MonitoramentoMinutos(a["inicio"]) / 10;
                var fim = MonitoramentoMinutos(a["fim"]) / 10;
                for (var i = inicio; i < Math.Min(fim, 144); i++)
                    linhas.Add(new JObject { ["intervalo"] = i, ["status"] = a["status"] });
            }
            return Envelope(200, "OK", linhas);
        }
    }
}
