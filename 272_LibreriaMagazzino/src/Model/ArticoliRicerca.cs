/*
 * Row shape for an article search result list, carrying display data as well as ids. It holds WPF
 * brushes and a Visibility per row, so a grid can bind colours and image visibility straight to
 * each item. All members are auto-properties, so none of them raises a change notification when
 * set after the row is bound.
 */
using Libreria;
using System;

namespace LibreriaMagazzino.Model
{
    public class ArticoliRicerca : ZENRELORModel
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        /// <summary>
        /// Int16? is the same type as short?, matching IdProduttore in Articoli.
        /// </summary>
        public Int16? IdProduttore { get; set; }
        public string Produttore { get; set; }    
        public string Descrizione { get; set; }
        public int IdUnitaMisura { get; set; }
        public string UnitaMisura { get; set; }
        public string CodiceIva { get; set; }
        public int? IdGruppoMerce { get; set; }
        public string GruppoMerceologico { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        public int? IdFornitoreAbituale { get; set; }
        public int? IdCategoriaScontoVendita { get; set; }
        public int? IdCategoriaScontoAcquisti { get; set; }
        public string TipoArticolo { get; set; }        
        public string AreaGeografica { get; set; }
        public int? AnnoProduzione { get; set; }     
        public bool swLotti { get; set; }        
        public string GestioneMatricole { get; set; }
        public string GestioneScadenze { get; set; }
        public string htlTipoServizio { get; set; }
        public bool? swMaterialeInvenduto { get; set; }
        public string CodiceOrigine { get; set; }
        public string Immagine { get; set; }
        public decimal? Esistenza { get; set; }
        /// <summary>
        /// The brushes are set per row by whatever fills the list; they start null, and a null
        /// brush leaves the cell with no background.
        /// </summary>
        public System.Windows.Media.Brush  ColoreFineUtilizzoBack { get; set; }
        public System.Windows.Media.Brush  ColoreEsistenzaBack { get; set; }
        public System.Windows.Visibility swVisibileImmagine { get; set; }
        /// <summary>
        /// Plain bool used to mark a row; toggling it in code does not refresh a bound checkbox,
        /// because there is no notification.
        /// </summary>
        public bool Selezione { get; set; }
      

    }
    
}
