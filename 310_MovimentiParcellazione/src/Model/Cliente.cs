/*
 * A plain client entry that fills Clienti and is passed as ClienteFiltro when filtering movements.
 */
namespace MovimentiParcellazione.Model
{
    public class Cliente
    {
        public int Id { get; set; }
        public short Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
