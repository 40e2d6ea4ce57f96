/*
 * Flat article row for printing, with prices, Capacita, AreaGeografica and DescrizioneAnalitica
 * alongside codes and descriptions. It has no logic and no change notification.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace LibreriaMagazzino.Model
{
    public class ArticoliRicercaStampa : ZENRELORModel
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Produttore { get; set; }
        public string UnitaMisura { get; set; }
        public int? IdGruppoMerce { get; set; }
        public string GruppoMerceologico { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        public decimal? PrezzoVendita { get; set; }
        public decimal? PrezzoAcquisto { get; set; }
        public decimal? Capacita { get; set; }
        public string AreaGeografica { get; set; }
        public string DescrizioneAnalitica { get; set; }
        /// <summary>
        /// Auto-property with no initial value, so the list is null until assigned and a report
        /// iterating it must handle that.
        /// </summary>
        public ObservableCollection<Articoliunitamisure> ListaUnitaMisure { get; set; }
    }
}
