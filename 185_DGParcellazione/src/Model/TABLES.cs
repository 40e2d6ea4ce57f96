/*
 * Entity classes for the studios, billing services, per-firm parcelling settings and price lists
 * with their tiers, each built on ZENRELORModel. Every property setter stores the value and then
 * raises OnPropertyChanged with the property's name, so bound views refresh on each assignment.
 * Some properties carry LunghezzaMax, CifreIntere and CifreDecimali attributes with numeric
 * arguments. The three classes that implement IDataErrorInfo share one validation pattern: the
 * indexer sets IsValid to true, then sets it to false on any failed required-field check, and
 * returns "Campo obbligatorio" only when the failed field is the column being asked about.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations.Schema;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;

namespace DGParcellazione.Model
{
  /// <summary>
  /// A studio record whose IdAzienda the view model uses to load that firm's parcelling settings
  /// and services.
  /// </summary>
  public class Studio : ZENRELORModel
  {
    int id;
    string descrizione;
    short idazienda;

    public int Id { get => id; set { id = value; OnPropertyChanged ( "Id" ); } }
    public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged ( "Descrizione" ); } }
    public short IdAzienda {
      get => idazienda; set {
        idazienda = value;
        OnPropertyChanged ( "IdAzienda" );
      }
    }

    public Studio ()
    {

    }
  }

  public class Articoli : ZENRELORModel
  {
    int id;
    short idaziende;
    string codice;
    string descrizione;
    string descrizioneaggiuntiva;
    decimal? prezzovendita;
    string unitamisura;

    public int Id { get => id; set { id = value; OnPropertyChanged ( "Id" ); } }
    public short IdAziende { get => idaziende; set { idaziende = value; OnPropertyChanged ( "IdAziende" ); } }

    [LunghezzaMax ( 18 )]
    public string Codice { get => codice; set { codice = value; OnPropertyChanged ( "Codice" ); } }

    [LunghezzaMax ( 50 )]
    public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged ( "Descrizione" ); } }

    [LunghezzaMax ( 999 )]
    public string DescrizioneAggiuntiva { get => descrizioneaggiuntiva; set { descrizioneaggiuntiva = value; OnPropertyChanged ( "DescrizioneAggiuntiva" ); } }

    [CifreIntere ( 7 )]
    [CifreDecimali ( 6 )]
    public decimal? PrezzoVendita { get => prezzovendita; set { prezzovendita = value; OnPropertyChanged ( "PrezzoVendita" ); } }

    public string UnitaMisura { get => unitamisura; set { unitamisura = value; OnPropertyChanged ( "UnitaMisura" ); } }

    public Articoli ()
    {
    }
  }
  /// <summary>
  /// Settings record for one firm: IdAzienda plus nullable ids of the services chosen for each
  /// billing category.
  /// </summary>
  public class Dgparcellazione : ZENRELORModel, IDataErrorInfo
  {
    int id;
    short idazienda;
    int? idserviziocompenso;
    int? idserviziomovimenticontabili;
    int? idserviziomovimentiiva;
    int? idserviziocedolinipaga;
    int? idserviziodeleghe;
    int? idserviziofattura;

    public int Id { get => id; set { id = value; OnPropertyChanged ( "Id" ); } }
    public short IdAzienda { get => idazienda; set { idazienda = value; OnPropertyChanged ( "IdAzienda" ); } }
    public int? IdServizioCompenso { get => idserviziocompenso; set { idserviziocompenso = value; OnPropertyChanged ( "IdServizioCompenso" ); } }
    public int? IdServizioMovimentiContabili { get => idserviziomovimenticontabili; set { idserviziomovimenticontabili = value; OnPropertyChanged ( "IdServizioMovimentiContabili" ); } }
    public int? IdServizioMovimentiIVA { get => idserviziomovimentiiva; set { idserviziomovimentiiva = value; OnPropertyChanged ( "IdServizioMovimentiIVA" ); } }
    public int? IdServizioCedoliniPaga { get => idserviziocedolinipaga; set { idserviziocedolinipaga = value; OnPropertyChanged ( "IdServizioCedoliniPaga" ); } }
    public int? IdServizioDeleghe { get => idserviziodeleghe; set { idserviziodeleghe = value; OnPropertyChanged ( "IdServizioDeleghe" ); } }
    public int? IdServizioFattura { get => idserviziofattura; set { idserviziofattura = value; OnPropertyChanged ( "IdServizioFattura" ); } }

    /// <summary>
    /// Error always returns null, so only the per-column indexer reports problems.
    /// </summary>
    public string Error => null;
    public string this[ string columnName ] {
      get {
        // IsValid is reset and recomputed from every check on each call, so it describes the whole
        // object and not only the queried column.
        IsValid = true;
        String err = "Campo obbligatorio";
        String risposta = null;
        // An IdAzienda of 0 counts as missing. The view model's blank record gets the studio's
        // IdAzienda, which lets it pass this check.
        if ( IdAzienda == 0 ) { IsValid = false; if ( columnName == "IdAzienda" ) risposta = err; }
        return risposta;
      }
    }
  }

  public class Testalistinoparcella : ZENRELORModel, IDataErrorInfo
  {
    int id;
    string codice;
    string descrizione;

    public int Id { get => id; set { id = value; OnPropertyChanged ( "Id" ); } }
    [LunghezzaMax ( 5 )]
    public string Codice { get => codice; set { codice = value; OnPropertyChanged ( "Codice" ); } }
    [LunghezzaMax ( 20 )]
    public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged ( "Descrizione" ); } }

    #region Errori

    public string Error => null;

    /// <summary>
    /// Example: with Codice empty and Descrizione filled, asking for "Descrizione" returns null,
    /// yet IsValid still ends up false because of Codice.
    /// </summary>
    public string this[string columnName] { get { IsValid = true; String err = "Campo obbligatorio"; String risposta = null;
        if ( string.IsNullOrEmpty(Codice) ) { IsValid = false; if ( columnName == "Codice" ) risposta = err; }
        if ( string.IsNullOrEmpty ( Descrizione ) ) { IsValid = false; if ( columnName == "Descrizione" ) risposta = err; }
        return risposta; } }

    #endregion
  }
  
  /// <summary>
  /// A tier of a price list. IdTestata holds the Id of its Testalistinoparcella header, which the
  /// price-list screen assigns when it creates a tier.
  /// </summary>
  public class Dettagliolistinoparcella : ZENRELORModel, IDataErrorInfo
  {
    int id;
    int idtestata;
    int finoa;
    decimal prezzo;

    public int Id { get => id; set { id = value; OnPropertyChanged ( "Id" ); } }

    public int IdTestata { get => idtestata; set { idtestata = value; OnPropertyChanged ( "IdTestata" ); } }

    public int FinoA { get => finoa; set { finoa = value; OnPropertyChanged ( "FinoA" ); } }

    public decimal Prezzo { get => prezzo; set { prezzo = value; OnPropertyChanged ( "Prezzo" ); } }

    #region Errori

    public string Error => null;

    public string this[string columnName] { get { IsValid = true; String err = "Campo obbligatorio"; String risposta = null;
        // Zero counts as missing for all three fields. A tier with FinoA 0 or Prezzo 0 therefore
        // always leaves IsValid false.
        if ( IdTestata == 0 ) { IsValid = false; if ( columnName == "IdTestata" ) risposta = err; }
        if ( FinoA == 0 ) { IsValid = false; if ( columnName == "FinoA" ) risposta = err; }
        if ( Prezzo == 0 ) { IsValid = false; if ( columnName == "Prezzo" ) risposta = err; }
        return risposta; } }

    #endregion
  }

}
