/*
 * Flat read model with no behaviour and no change notifications: each property is a plain
 * auto-property that a query fills and a consumer reads. Many ids come paired with their display
 * text, such as IdUnitaMisura with UnitaMisura, IdGruppoMerce with GruppoMerce, and the sconto
 * category ids with their names. Nothing keeps a pair in step when one side changes.
 */
using System;
using LibreriaMagazzino.Model;
using Articoli.Model;

namespace Articoli.Model
{
   public class ArticoliStampa
    {
       public int Id { get; set; }
       public string Codice { get; set; }
       /// <summary>
       /// IdProduttore is a nullable short, unlike the int ids around it, so it holds only
       /// short-range values or null.
       /// </summary>
       public short? IdProduttore { get; set; }
       public string Produttore { get; set; }
       public string Descrizione { get; set; }
       public int IdUnitaMisura { get; set; }
       public string UnitaMisura { get; set; }
       public int? IdBarcode { get; set; }
       public string TipoBarCode { get; set; }
       public string Barcode { get; set; }
       public Decimal? PrezzoVendita { get; set; }
       public int? IdCategoriaScontoVendita { get; set; }
       public string CategoriaScontoVendita { get; set; }
       public string DescrizioneAggiuntiva { get; set; }
       public Decimal? PrezzoAcquisto { get; set; }
       public int? IdCategoriaScontoAcquisti { get; set; }
       public string CategoriaScontoAcquisti { get; set; }
       public int? IdGruppoMerce { get; set; }
       public string GruppoMerce { get; set; }
       public string SiglaGruppoMerce { get; set; }
       public string CodiceIva { get; set; }
       public DateTime? DataFineUtilizzo { get; set; }
       public string TipoArticolo { get; set; }
       public string htlTipoServizio { get; set; }
       public string AreaGeografica { get; set; }
       public int? AnnoProduzione { get; set; }
       public int? IdFornitoreAbituale { get; set; }
       public Decimal? Esistenza { get; set; }
       /// <summary>
       /// ListaDistinte starts null and nothing here creates it; swDistintaBase is a separate flag,
       /// not derived from whether the list has items.
       /// </summary>
       public System.Collections.ObjectModel.ObservableCollection<LibreriaMagazzino.Model.DistintaBase> ListaDistinte { get; set; }
       public bool swDistintaBase { get; set; }
       public bool swLotti { get; set; }
       public Decimal? Ricarica { get; set; }
       public Decimal? Netto { get; set; }
       public bool? swMaterialeInvenduto { get; set; }

    }
}
