/*
 * A plain item row that sits beside the item's ids and resolved texts. It carries prices,
 * capacity, origin and year, an end-of-use date, type settings, the lot, expiry and serial
 * management settings, and the item's unit-of-measure links.
 */
using System;
using System.Collections.ObjectModel;

namespace SituazioneScadenzeLottiMatricole.Model
{
    /// <summary>
    /// Item record as listed for selection, with bridator nullable master data flattened to display
    /// strings next to the ids.
    /// </summary>
    public class ListaArticoli
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public short? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public string Produttore { get; set; }
        public string UnitaMisura { get; set; }
        public int? IdGruppoMerce { get; set; }
        public string GruppoMerceologico { get; set; }
        public int? IdCategoriaScontoAcquisti { get; set; }
        public int? IdCategoriaScontoVendita { get; set; }
        public int? IdFornitoreAbituale { get; set; }
        public decimal? PrezzoVendita { get; set; }
        public decimal? PrezzoAcquisto { get; set; }
        public decimal? Capacita { get; set; }
        public string AreaGeografica { get; set; }
        public int? AnnoProduzione { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        public string TipoArticolo { get; set; }
        public string htlTipoServizio { get; set; }
        public string GestioneScadenze { get; set; }
        /// <summary>
        /// swLotti is a two-state bool. GestioneScadenze and GestioneMatricole are strings, so they
        /// take whatever values the source supplies.
        /// </summary>
        public bool swLotti { get; set; }
        public string GestioneMatricole { get; set; }

        /// <summary>
        /// No initializer and an empty constructor leave this null until it is assigned. Callers
        /// must check for null before enumerating it or adding to it.
        /// </summary>
        public ObservableCollection<Articoliunitamisure> ListaUnitaMisure { get; set; }

        #region Constructors

        public ListaArticoli()
        {
        }

        #endregion
    }

}
