// Stand-in routes for the actions of the station's main window (005, class MDI): the panel command
// gateway (applies ARM/DSM/PGM/ANLR/... to the panel state of the "clientes" collection), the
// occurrence actions of the occurrence menu, the team and VTR lists, the client search, the
// client's diary, the commands to the TORTAREN Imagens screens and the dial script of the IPBX.
using System;
using System.Globalization;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace Servidor
{
    public partial class Servidor
    {
        // Occurrence status (the tree's status_N icons): set by the actions below.
        const int StatusAguardando = 0, StatusAtendimento = 1, StatusVtrEnviada = 2, StatusVtrLocal = 3,
            StatusVistoria = 4, StatusFimVistoria = 5, StatusEspera = 8, StatusFinalizada = 12;

        static string Agora() => DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss");

        JObject Cliente(int id) =>
            Colecao("clientes").OfType<JObject>().FirstOrDefault(c => (int?)c["cadastro"]?["ID"] == id);

        string NomeUsuario(int id) =>
            (string)Colecao("usuarios_sistema").FirstOrDefault(u => (int?)u["id"] == id)?["nome"] ?? "Remoto";

        // ---------------- panel command gateway ----------------

        /// <summary>Body: _ComandosTCP.Comando with comando "VERBO,arg,modo,senha;id_painel;REPOSTA".</summary>
        [Rota("POST", "/api/v3/paineis/comando/")]
        object ComandoPainel(Pedido p)
        {
            var c = (JObject)p.Json;
            var partes = ((string)c["comando"] ?? "").Split(';');
            var campos = partes[0].Split(',').Select(x => x.Trim()).ToArray();
            if (partes.Length < 2 || campos.Length < 4 || !int.TryParse(partes[1], out var idPainel))
                return Envelope(400, "Comando mal formado: " + c["comando"], null);

            JObject cliente = null, painel = null;
            foreach (var cl in Colecao("clientes").OfType<JObject>())
            {
                painel = (cl["paineis_alarme"] as JArray)?.OfType<JObject>().FirstOrDefault(x => (int?)x["id"] == idPainel);
                if (painel != null) { cliente = cl; break; }
            }
            if (painel == null) return Envelope(404, "Painel " + idPainel + " não encontrado", null);

            c["id_cliente"] = cliente["cadastro"]["ID"];
            c["conta"] = cliente["cadastro"]["conta"];
            c["id_painel"] = idPainel;
            c["status_pacote"] = true;
            string resposta;
            bool ok;
            if ((int?)painel["status_conexao_ip"] != 2) { ok = false; resposta = "Painel desconectado do servidor!"; }
            else if (campos[3] != (string)painel["senha_master"]) { ok = false; resposta = "Senha do painel inválida!"; }
            else ok = AplicaComando(painel, campos, (int?)c["id_usuario"] ?? 0, out resposta);
            if (ok) painel["ultima_comunicacao"] = Agora();
            c["resposta"] = resposta;
            c["status_comando"] = c["status_resposta"] = ok;
            painel["comando_tcp"] = c["comando"];
            painel["resposta_comando_tcp"] = c["resposta"];
            var log = Colecao("comandos_tcp");
            c["id"] = log.Count + 1;
            log.Add(c.DeepClone());
            return Envelope(200, ok ? "Comando executado" : resposta, c);
        }

        /// <summary>Applies one command to the panel; false (and the reason) when the panel refuses it.</summary>
        bool AplicaComando(JObject painel, string[] campos, int idUsuario, out string resposta)
        {
            var areas = (painel["Areas"] as JArray ?? new JArray()).OfType<JObject>().ToList();
            var remoto = painel["acesso_remoto"] as JObject ?? new JObject();
            int.TryParse(campos[1], out var arg);
            switch (campos[0])
            {
                case "ARM":
                case "DSM":
                {
                    if (painel["permite_controle_remoto"]?.Value<bool>() != true) { resposta = "Painel não permite controle remoto!"; return false; }
                    var alvo = arg == 0 ? areas.Where(a => (bool?)a["ativa_painel"] == true).ToList() : areas.Where(a => (int?)a["area"] == arg).ToList();
                    // Fence commands carry the area's own id (area 99).
                    if (alvo.Count == 0) alvo = areas.Where(a => (int?)a["id"] == arg && (int?)a["area"] == 99).ToList();
                    if (alvo.Count == 0) { resposta = "Partição " + arg + " não existe!"; return false; }
                    var armar = campos[0] == "ARM";
                    var permissao = !armar ? "permissao_desarma" : campos[2] == "STAY" ? "permissao_armar_stay" : campos[2] == "AWAY" ? "permissao_armar_away" : "permissao_armar";
                    foreach (var a in alvo)
                    {
                        if ((bool?)a[permissao] != true) { resposta = "Sem permissão para " + (armar ? "armar" : "desarmar") + " a partição " + a["area"] + "!"; return false; }
                        if (armar && campos[2] == "NRM" && (bool?)a["particao_pronta"] != true) { resposta = "Partição " + a["area"] + " não está pronta!"; return false; }
                    }
                    foreach (var a in alvo)
                    {
                        a["status"] = !armar ? 0 : campos[2] == "STAY" ? 2 : 1;
                        if (!armar) a["alarme"] = false;
                        a["ultimo_acesso"] = Agora();
                        a["ultimo_usuario_nome"] = NomeUsuario(idUsuario);
                        if ((int?)a["area"] == 99) painel["cerca_status"] = armar ? 2 : 1; // the station reads 0 = power failure, 1 = disarmed, 2 = armed
                    }
                    resposta = (armar ? "Armado: " : "Desarmado: ") + string.Join(", ", alvo.Select(a => (string)a["descricao"]));
                    return true;
                }
                case "PGM":
                {
                    if (painel["permite_automacao_remota"]?.Value<bool>() != true) { resposta = "Painel não permite automação remota!"; return false; }
                    var pgm = (painel["Pgms"] as JArray)?.OfType<JObject>().FirstOrDefault(x => (int?)x["PGM"] == arg);
                    if (pgm == null) { resposta = "PGM " + arg + " não existe!"; return false; }
                    pgm["status_"] = campos[2] == "A" ? "1" : "0";
                    resposta = "PGM " + arg + (campos[2] == "A" ? " ligada" : " desligada");
                    return true;
                }
                case "ANLR":
                {
                    var zonas = areas.SelectMany(a => (a["zonas"] as JArray ?? new JArray()).OfType<JObject>()).ToList();
                    foreach (var par in campos[1].Split('.'))
                    {
                        var zi = par.Split(':');
                        var zona = zonas.FirstOrDefault(z => (string)z["zona"] == zi[0]);
                        if (zona == null) { resposta = "Zona " + zi[0] + " não existe!"; return false; }
                        if (zi[1] == "1" && (bool?)zona["permite_anular"] != true) { resposta = "Zona " + zi[0] + " não permite anulação!"; return false; }
                    }
                    foreach (var par in campos[1].Split('.'))
                    {
                        var zi = par.Split(':');
                        zonas.First(z => (string)z["zona"] == zi[0])["inibida"] = zi[1] == "1";
                    }
                    resposta = "Anulação aplicada: " + campos[1];
                    return true;
                }
                case "LOGAR":
                    resposta = "Logado no painel";
                    return true;
                case "ALARMEGERAL":
                case "SILENCIAR":
                    foreach (var a in areas) a["alarme"] = campos[0] == "ALARMEGERAL";
                    resposta = campos[0] == "ALARMEGERAL" ? "Alarme geral acionado" : "Alarme silenciado";
                    return true;
                case "STATUS":
                    resposta = string.Join("; ", areas.Select(a => a["descricao"] + ": " + ((int?)a["status"] == 0 ? "desarmada" : (int?)a["status"] == 2 ? "armada parcial" : "armada")));
                    return true;
                case "IMPORTAR":
                {
                    var ativas = areas.Where(a => (a["zonas"] as JArray ?? new JArray()).Any(z => (bool?)z["ativa"] == true)).ToList();
                    foreach (var a in areas) a["ativa_painel"] = ativas.Contains(a);
                    resposta = ativas.Count + " área(s) e " + ativas.Sum(a => a["zonas"].Count(z => (bool?)z["ativa"] == true)) + " zona(s) ativas importadas";
                    return true;
                }
                case "RELOGIO":
                    if ((bool?)remoto["relogrio_remoto"] != true) { resposta = "Painel não permite acertar o relógio!"; return false; }
                    painel["data_hora_painel"] = DateTime.Now.ToString("dd/MM/yyyy HH:mm", CultureInfo.InvariantCulture);
                    painel["relogio"] = false;
                    resposta = "Relógio acertado: " + painel["data_hora_painel"];
                    return true;
                case "DOWNLOAD":
                    if ((bool?)painel["libera_download"] != true) { resposta = "Download não liberado para este painel!"; return false; }
                    painel["status_download"] = true;
                    painel["data_status_download"] = Agora();
                    resposta = "Download iniciado";
                    return true;
                case "REBOOT":
                    if ((bool?)remoto["reboot_remoto"] != true) { resposta = "Painel não permite reinício remoto!"; return false; }
                    painel["ultima_conexao"] = Agora();
                    resposta = "Painel reiniciado";
                    return true;
                case "RECONECTAR":
                    painel["GuidConexao"] = Guid.NewGuid().ToString();
                    painel["ultima_conexao"] = Agora();
                    resposta = "Conexão reiniciada";
                    return true;
                case "MAC":
                    resposta = string.IsNullOrEmpty((string)painel["MAC"]) ? "MAC não informado pelo painel" : "MAC: " + painel["MAC"];
                    return true;
                default:
                    resposta = "Comando desconhecido: " + campos[0];
                    return false;
            }
        }

        // ---------------- occurrence actions ----------------

        /// <summary>Body: {"func", "host_", "id", "id_usuario", "usuario", ...}; replies with the occurrence.</summary>
        [Rota("PUT", "/api/v2/ocorrencias/acoes/")]
        object AcaoOcorrencia(Pedido p)
        {
            var b = (JObject)p.Json;
            var func = (string)b["func"];
            var original = Colecao("ocorrencias").OfType<JObject>().FirstOrDefault(o => (int?)o["id"] == (int?)b["id"]);
            if (original == null) return Envelope(404, "Ocorrência " + b["id"] + " não encontrada", null);
            if ((int?)original["status"] == StatusFinalizada || (int?)original["concluida"] == 1) return Envelope(409, "Ocorrência já finalizada", null);
            // Changes go to a copy that replaces the occurrence only when the action is accepted.
            var oc = (JObject)original.DeepClone();
            var status = (int?)oc["status"] ?? 0;
            var comVtr = status == StatusVtrEnviada || status == StatusVtrLocal || status == StatusVistoria || status == StatusFimVistoria;
            string erro = null, descricao;
            switch (func)
            {
                case "inicia_atendimento":
                    if (status != StatusAguardando) erro = "Ocorrência já está em atendimento";
                    oc["id_usuario"] = b["id_usuario"];
                    descricao = "Atendimento iniciado";
                    break;
                case "enviar_vtr":
                case "trocar_vtr":
                    if (b["id_agente"] == null || b["id_vtr"] == null) erro = "Informe o agente e a VTR";
                    else if (func == "trocar_vtr" && !comVtr) erro = "Nenhuma VTR enviada para trocar";
                    foreach (var campo in new[] { "id_agente", "nome_agente", "id_vtr", "descricao_veiculo", "envia_app" }) oc[campo] = b[campo];
                    descricao = (func == "enviar_vtr" ? "VTR enviada: " : "VTR trocada: ") + b["descricao_veiculo"] + " - " + b["nome_agente"];
                    break;
                case "cancelar_vtr":
                    if (!comVtr) erro = "Nenhuma VTR enviada";
                    oc["id_agente"] = oc["id_vtr"] = 0;
                    descricao = "VTR cancelada";
                    break;
                case "vtr_local":
                    if (status != StatusVtrEnviada) erro = "Nenhuma VTR a caminho";
                    oc["deslocamento"] = 1;
                    descricao = "VTR no local";
                    break;
                case "vistoria":
                    if (status != StatusVtrLocal) erro = "A VTR não está no local";
                    oc["vistoria"] = 1;
                    descricao = "Vistoria iniciada";
                    break;
                case "fim_vistoria":
                    if (status != StatusVistoria) erro = "Nenhuma vistoria em andamento";
                    descricao = "Vistoria finalizada";
                    break;
                case "tira_espera":
                    if ((int?)oc["espera"] != 1 && status != StatusEspera) erro = "Ocorrência não está em espera";
                    oc["espera"] = oc["espera_proximo_desarme"] = oc["tempo_espera"] = 0;
                    descricao = "Retirada da espera";
                    break;
                case "permanencia":
                case "contato":
                    if (string.IsNullOrWhiteSpace((string)b["observacao"])) erro = "Informe a observação";
                    descricao = (func == "permanencia" ? "Permanência: " : "Contato: ") + b["observacao"];
                    break;
                default:
                    return Envelope(400, "Função desconhecida: " + func, null);
            }
            if (erro != null) return Envelope(409, erro, null);
            original.Replace(oc);

            var novo = new JObject
            {
                ["inicia_atendimento"] = StatusAtendimento, ["enviar_vtr"] = StatusVtrEnviada, ["trocar_vtr"] = status,
                ["cancelar_vtr"] = StatusAtendimento, ["vtr_local"] = StatusVtrLocal, ["vistoria"] = StatusVistoria,
                ["fim_vistoria"] = StatusFimVistoria, ["tira_espera"] = StatusAtendimento, ["permanencia"] = status, ["contato"] = status
            };
            oc["status"] = novo[func];
            oc["alerta"] = 0;
            if (func == "permanencia")
            {
                var cliente = Cliente((int)oc["id_cliente"]);
                oc["permanencia"] = 1;
                Colecao("permanencias").Add(new JObject
                {
                    ["id_ocorrencia"] = oc["id"], ["id_cliente"] = oc["id_cliente"], ["inicio_permanencia"] = Agora(),
                    ["conta"] = oc["conta"], ["nome_fantazia"] = cliente?["cadastro"]?["nome_fantazia"] ?? oc["nome_cliente"],
                    ["tempo_permanencia"] = 60, ["operador"] = b["usuario"], ["nome_pessoa_local"] = oc["nome_agente"] ?? "",
                    ["observacao"] = b["observacao"]
                });
            }
            if (func == "contato") oc["contato"] = 1;
            var historico = Colecao("ocorrencias_historico");
            historico.Add(new JObject
            {
                ["id"] = historico.Count + 1, ["id_ocorrencia"] = oc["id"], ["data"] = Agora(),
                ["usuario"] = b["usuario"] ?? NomeUsuario((int?)b["id_usuario"] ?? 0), ["descricao"] = descricao
            });
            return Envelope(200, descricao, oc);
        }

        // ---------------- team and VTRs ----------------

        [Rota("GET", "/api/v3/equipe/")]
        object Equipe(Pedido p) => Envelope(200, "OK", Colecao("usuarios_sistema").OfType<JObject>()
            .Where(u => (int?)u["ativo"] == 1)
            .Select(u => new JObject { ["id"] = u["id"], ["nome"] = u["nome"], ["fiscal"] = u["fiscal"], ["tecnico"] = u["tecnico"], ["operador"] = u["operador"], ["condutor"] = u["condutor"] }));

        [Rota("GET", "/api/v3/viaturas/")]
        object Viaturas(Pedido p) => Envelope(200, "OK", Colecao("viaturas").OfType<JObject>().Where(v => (bool?)v["ativa"] != false));

        // ---------------- client search ----------------

        /// <summary>?parametro= part of the account, name or address; replies with the matching cadastros.</summary>
        [Rota("GET", "/api/v3/clientes/busca/")]
        object BuscaClientes(Pedido p)
        {
            var termo = (p.Query["parametro"] ?? "").Trim();
            if (termo.Length < 2) return Envelope(400, "Informe ao menos 2 caracteres para a busca", null);
            bool Contem(JToken t) => ((string)t ?? "").IndexOf(termo, StringComparison.OrdinalIgnoreCase) >= 0;
            var achados = Colecao("clientes").OfType<JObject>().Select(c => (JObject)c["cadastro"])
                .Where(c => Contem(c["conta"]) || Contem(c["nome_fantazia"]) || Contem(c["razao_social"]) || Contem(c["endereco"]) || Contem(c["bairro"]))
                .ToList();
            return Envelope(200, achados.Count + " cliente(s) encontrado(s)", achados);
        }

        // ---------------- client diary (in the client's entry of "historicos") ----------------

        JArray Diario(int idCliente)
        {
            var h = Colecao("historicos").OfType<JObject>().FirstOrDefault(x => (int?)x["id_cliente"] == idCliente);
            if (h == null) Colecao("historicos").Add(h = new JObject { ["id_cliente"] = idCliente, ["historico_manutencoes"] = new JArray(), ["historico_ocorrencias"] = new JArray() });
            if (!(h["diario"] is JArray d)) h["diario"] = d = new JArray();
            return d;
        }

        [Rota("POST", "/api/v3/cliente/{id}/diario/")]
        object AdicionaDiario(Pedido p)
        {
            if (Cliente(p.Id("id")) == null) return Envelope(404, "Cliente não encontrado", null);
            var b = (JObject)p.Json;
            var entrada = ((string)b["entrada"] ?? "").Trim();
            if (string.IsNullOrEmpty((string)b["titulo"]) || entrada.Length == 0) return Envelope(400, "Título e entrada são obrigatórios", null);
            var todas = Colecao("historicos").SelectMany(h => h["diario"] as JArray ?? new JArray());
            var nova = new JObject
            {
                ["id"] = todas.Select(d => (int)d["id"]).DefaultIfEmpty(0).Max() + 1, ["data"] = Agora(), ["id_cliente"] = p.Id("id"),
                ["usuario"] = b["usuario"], ["titulo"] = b["titulo"], ["entrada"] = entrada,
                ["resumo"] = entrada.Length > 60 ? entrada.Substring(0, 60) + "..." : entrada
            };
            Diario(p.Id("id")).Add(nova);
            return Envelope(200, "Entrada adicionada ao diário", nova);
        }

        [Rota("DELETE", "/api/v3/cliente/{id}/diario/{entrada}")]
        object RemoveDiario(Pedido p)
        {
            var diario = Diario(p.Id("id"));
            var entrada = diario.FirstOrDefault(d => (int?)d["id"] == p.Id("entrada"));
            if (entrada == null) return Envelope(404, "Entrada do diário não encontrada", null);
            entrada.Remove();
            return Envelope(200, "Entrada removida do diário", null);
        }

        // ---------------- TORTAREN Imagens ----------------

        /// <summary>Body: ComandoHSL; the screen numero_tela must exist and be active.</summary>
        [Rota("POST", "/api/v3/imagens/comando/")]
        object ComandoImagens(Pedido p)
        {
            var c = (JObject)p.Json;
            var tela = Colecao("imagens_telas").OfType<JObject>().FirstOrDefault(t => (int?)t["numero_tela"] == (int?)c["numero_tela"]);
            if (tela == null || (bool?)tela["ativa"] != true) return Envelope(404, "Tela " + c["numero_tela"] + " não disponível", null);
            if (string.IsNullOrEmpty((string)c["comando"])) return Envelope(400, "Comando vazio", null);
            if ((string)c["comando"] == "layout") tela["ultimo_layout"] = c["id_layout"];
            tela["ultimo_comando"] = c.DeepClone();
            Colecao("comandos_imagens").Add(c);
            return Envelope(200, "Comando enviado para a tela " + tela["descricao"], null);
        }

        // ---------------- IPBX dial script ----------------

        /// <summary>?destino=&amp;ramal=&amp;descricao=; text reply, "Erro: ..." on failure.</summary>
        [Rota("GET", "/scripts/disca.php")]
        object Disca(Pedido p)
        {
            var destino = new string((p.Query["destino"] ?? "").Where(char.IsDigit).ToArray());
            var ramal = p.Query["ramal"] ?? "";
            if (ramal.Length == 0) return "Erro: ramal de origem não informado";
            if (destino.Length < 8) return "Erro: número de destino inválido";
            var chamadas = Colecao("chamadas");
            chamadas.Add(new JObject { ["id"] = chamadas.Count + 1, ["data"] = Agora(), ["ramal"] = ramal, ["destino"] = destino, ["descricao"] = p.Query["descricao"] });
            return "Chamando " + destino + " pelo ramal " + ramal;
        }
    }
}
