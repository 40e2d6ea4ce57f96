/*
 * A plain name-value pair with no notification or validation.
 */
using GestioneAnagrafica.Model;

namespace LibreriaHotel.Model
{
    public class ParametriIntestazioneFattura
    {
        public string Nome { get; set; }
        public string Valore { get; set; }
     
    }
}
