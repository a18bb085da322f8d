// Stand-in routes for the D-Guard video server that the station's (005) ControlDGuard reaches at
// d_guard_host:d_guard_porta (the station configuration): the cameras of a named layout and the
// layout shown on each monitor of the video wall. Data: dados/controles.json ("dguard_layouts",
// "dguard_monitores").
using System;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace Servidor
{
    public partial class Servidor
    {
        /// <summary>The cameras {id, nome, servidor, online} of the layout with that name.</summary>
        [Rota("GET", "/api/dguard/layouts/{layout}")]
        object DGuardLayout(Pedido p)
        {
            var nome = p.Parametros["layout"];
            var layout = Colecao("dguard_layouts").FirstOrDefault(l => string.Equals((string)l["nome"], nome, StringComparison.OrdinalIgnoreCase));
            return layout == null ? Envelope(404, "Layout " + nome + " não encontrado", null) : Envelope(200, "OK", layout["cameras"]);
        }

        /// <summary>Body {layout}: shows a known layout on the monitor, which keeps it.</summary>
        [Rota("PUT", "/api/dguard/monitores/{numero}")]
        object DGuardMonitor(Pedido p)
        {
            var numero = p.Id("numero");
            var monitor = Colecao("dguard_monitores").FirstOrDefault(m => (int?)m["numero"] == numero);
            if (monitor == null) return Envelope(404, "Monitor " + numero + " não encontrado", null);
            var nome = (string)p.Json["layout"];
            if (!Colecao("dguard_layouts").Any(l => string.Equals((string)l["nome"], nome, StringComparison.OrdinalIgnoreCase)))
                return Envelope(404, "Layout " + nome + " não encontrado", null);
            monitor["layout"] = nome;
            return Envelope(200, "Layout " + nome + " no monitor " + numero, monitor);
        }
    }
}
