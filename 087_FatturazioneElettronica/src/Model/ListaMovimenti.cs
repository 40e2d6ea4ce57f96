/*
 * Defines a movement-list entry that carries only one settable text value, rigo.
 */
namespace FatturazioneElettronica.Model
{
    public class ListaMovimenti
    {
        public string rigo { get; set; }
    }
}
