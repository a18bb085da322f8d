// Stand-in for the update repository that the updater (004_Update) reads: the update list, answered
// from the "atualizacoes" collection of the seed data as it stands (the updater takes the first
// entry). The files under url_64 are served by Servidor's plain file serving from --arquivos.
namespace Servidor
{
    public partial class Servidor
    {
        [Rota("GET", "/repositorio/estacao/64/update_new.php")]
        object ListaAtualizacoes(Pedido p) => Colecao("atualizacoes");
    }
}
