/*
 * Article row with barcode fields that, unlike the other flat models, derives from ZENRELORModel.
 * Only swSelezione, PrezzoVendita and Quantita raise OnPropertyChanged, so only edits to those
 * three reach bindings; later changes to any other property go unreported.
 */
using System;
using LibreriaMagazzino.Model;
using Articoli.Model;
using Libreria;

namespace Articoli.Model
{
   public class ArticoliStampaBarCode : ZENRELORModel
    {
       #region Campi

       /// <summary>
       /// Backing fields for the three notifying properties; a new instance starts unselected, with
       /// PrezzoVendita null and Quantita 0.
       /// </summary>
       private bool swselezione;
       private decimal? prezzovendita;
       private int quantita;

       #endregion Campi

       #region Proprietà
       public bool swSelezione
       {
           get { return swselezione; }
           set
           {
               swselezione = value;
               OnPropertyChanged("swSelezione");
           }
       }
       public int Id { get; set; }
       public string Codice { get; set; }
       public short? IdProduttore { get; set; }
       public string Produttore { get; set; }
       public string Descrizione { get; set; }
       public int? IdUMBarcode { get; set; }
       public string UnitaMisura { get; set; }
       public int? IdGruppoMerce { get; set; }
       public Decimal? PrezzoAcquisto { get; set; }
       public int? IdCategoriaScontoAcquisti { get; set; }
       public Decimal? PrezzoVendita { 
           get { return prezzovendita; }
           set { prezzovendita = value;OnPropertyChanged("PrezzoVendita"); }
       }
       public int? IdCategoriaScontoVendita { get; set; }
       public int? IdFornitoreAbituale { get; set; }
       public string AreaGeografica { get; set; }
       public int? AnnoProduzione { get; set; }
       public string TipoArticolo { get; set; }
       public string htlTipoServizio { get; set; }
       public DateTime? DataFineUtilizzo { get; set; }
       public int? IdBarcode { get; set; }
       public string TipoBarCode { get; set; }
       public string Barcode { get; set; }
       /// <summary>
       /// Quantita is a non-nullable int, unlike the decimal quantities elsewhere, so it can never
       /// be empty.
       /// </summary>
       public int Quantita
       {
           get { return quantita; }
           set { quantita = value; OnPropertyChanged("Quantita"); }
       }

       #endregion
    }
}
