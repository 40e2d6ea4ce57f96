/*
 * Plain data holder for two integer keys, IdDestinazione and IdClifor, with no behaviour.
 */
using GestioneAnagrafica.Model;

namespace LibreriaContabilita.Model
{
    public class Destinazione
    {
        public int IdDestinazione { get; set; }
        public int IdClifor { get; set; }
    }
}
