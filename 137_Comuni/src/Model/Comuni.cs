/*
 * Plain mutable record with a parameterless constructor and no logic; ComuniVVM keeps these as the
 * rows of its observable ListaComuni.
 */
namespace Comuni.Model
{
    public class Comuni
    {
        public string CodiceCatastale { get; set; }
        /// <summary>
        /// ComuniVVM.GetComune compares this with the typed text by case-insensitive prefix.
        /// </summary>
        public string Descrizione { get; set; }
        public short IdProvincia { get; set; }
        public string Provincia { get; set; }
        public string CodiceAuto { get; set; }
        public short IdRegione { get; set; }
        public string Regione { get; set; }
        public int Cap { get; set; }
        public short CodiceIstat { get; set; }
        public short ZonaTariffaria { get; set; }
        public int CodiceDmag { get; set; }
        public string TipoAggiornamento { get; set; }
        public bool swTrattato { get; set; }

        public Comuni()
        {
        }
    }
}
