/*
 * Hotel contract data is held as bindable model objects: a contract, its dated references, seasons
 * with start dates, room types with prices per service, season prices by charge type and by
 * service, room-count rows, cancellation policies, room-type definitions and a flat price row for
 * grids. Every class derives from ZENRELORModel. Each backing field is written through a property
 * setter that then calls the base OnPropertyChanged with the property name as a literal string, so
 * those strings must match the property names exactly. Child rows point at their parents through
 * integer Id fields, and only Ctrhotel, Ctrhotelstagioni and Ctrhoteltipologie hold child
 * collections. Four classes implement IDataErrorInfo, and each of them resets and recomputes the
 * base IsValid flag on every indexer call.
 */
using System;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using GestioneAnagrafica.Model;



namespace CtrHotel.Model
{
  /// <summary>
  /// Hotel allotment contract heading bridator dated references in CtrHotelRiferimenti. The collection
  /// is not created here, so it is null until it is assigned.
  /// </summary>
  public class Ctrhotel : ZENRELORModel
  {
    /// <summary>
    /// Key of the contract, matched by the IdCtrHotel field of Ctrhotelriferimenti; as a plain int
    /// it starts at 0 until assigned.
    /// </summary>
    private int             id                            ;
    private string          descrizione                   ;
    /// <summary>
    /// Holds a Tabelle object rather than an id, so the setter stores the reference as given and
    /// changes made inside that object raise no notification from this class.
    /// </summary>
    private Tabelle         colore                        ;
    /// <summary>
    /// The sw flags are nullable, so null is a third state besides true and false; code reading
    /// them has to pick how null counts, for example with GetValueOrDefault().
    /// </summary>
    private bool?           swserie                       ;
    private ObservableCollection<Ctrhotelriferimenti>          ctrhotelriferimenti           ;
    private bool?           swproprioallotment            ;
    private string          tipolistino                   ;
    private string          tipoprezzo                    ;
    /// <summary>
    /// Nullable, so null means no percentage entered and stays distinct from an explicit 0.
    /// </summary>
    private decimal?        percentualevariazioneprezzi   ;
    private bool?           swobsoleto                    ;
    /// <summary>
    /// Unlike the sw flags, this is a plain bool, so it is never null and starts as false on a new
    /// object.
    /// </summary>
    private bool            selezione                     ;
    private string          ultimoriferimento             ;


    #region                 -----  Properties  -----
    /// <summary>
    /// Ctrhotel does not implement IDataErrorInfo, so no field of the contract is checked as
    /// required in this class.
    /// </summary>
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }

    /// <summary>
    /// The setter stores a string of any length; the limit given to the attribute is not checked
    /// anywhere in this class.
    /// </summary>
    [LunghezzaMax(50)]
    public string Descrizione
    {
      get { return descrizione; }
      set
      {
        descrizione = value;
        base.OnPropertyChanged("Descrizione");
      }
    }

    public Tabelle Colore
    {
      get { return colore; }
      set
      {
        colore = value;
        base.OnPropertyChanged("Colore");
      }
    }

    /// <summary>
    /// The notification string keeps the lower-case sw prefix of the property name; a binding path
    /// spelled with a different case would not match it.
    /// </summary>
    public bool? swSerie
    {
      get { return swserie; }
      set
      {
        swserie = value;
        base.OnPropertyChanged("swSerie");
      }
    }

    /// <summary>
    /// Replacing the whole collection raises CtrHotelRiferimenti here, while adding or removing
    /// items bypasses this setter and is reported only by the collection's own CollectionChanged
    /// event.
    /// </summary>
    public ObservableCollection<Ctrhotelriferimenti> CtrHotelRiferimenti
    {
      get { return ctrhotelriferimenti; }
      set
      {
        ctrhotelriferimenti = value;
        base.OnPropertyChanged("CtrHotelRiferimenti");
      }
    }
    
    public bool?  swProprioAllotment
    {
      get { return swproprioallotment; }
      set
      {
        swproprioallotment = value;
        base.OnPropertyChanged("swProprioAllotment");
      }
    }

    /// <summary>
    /// TipoListino and TipoPrezzo are free strings with no length attribute and no check, so any
    /// value, null included, is stored as given.
    /// </summary>
    public string TipoListino
    {
      get { return tipolistino; }
      set
      {
        tipolistino = value;
        base.OnPropertyChanged("TipoListino");
      }
    }

    public string TipoPrezzo
    {
      get { return tipoprezzo; }
      set
      {
        tipoprezzo = value;
        base.OnPropertyChanged("TipoPrezzo");
      }
    }

    public decimal? PercentualeVariazionePrezzi
    {
      get { return percentualevariazioneprezzi; }
      set
      {
        percentualevariazioneprezzi = value;
        base.OnPropertyChanged("PercentualeVariazionePrezzi");
      }
    }

    public bool?    swObsoleto
    {
      get { return swobsoleto; }
      set
      {
        swobsoleto = value;
        base.OnPropertyChanged("swObsoleto");
      }
    }

    public bool Selezione
    {
      get { return selezione; }
      set
      {
        selezione = value;
        base.OnPropertyChanged("Selezione");
      }
    }

    /// <summary>
    /// Plain string that is not derived from CtrHotelRiferimenti, so assigning or editing the
    /// collection leaves it unchanged.
    /// </summary>
    public string UltimoRiferimento
    {
      get { return ultimoriferimento; }
      set
      {
        ultimoriferimento = value;
        base.OnPropertyChanged("UltimoRiferimento");
      }
    }
    #endregion

  }

  /// <summary>
  /// Dated reference of a contract, with a start date, end date and reference code. Bridator indexer
  /// enforces the three required fields for editing screens.
  /// </summary>
  public class Ctrhotelriferimenti : ZENRELORModel, IDataErrorInfo
  {
    #region              Class members

    private int id;
    /// <summary>
    /// Key of the owning contract; nothing here checks that it is non-zero, unlike the ids
    /// validated in Ctrhotelprezziservizi.
    /// </summary>
    private int idctrhotel;
    /// <summary>
    /// Non-nullable DateTime, so an unset date holds DateTime.MinValue, the value the indexer below
    /// reads as not entered.
    /// </summary>
    private DateTime datainizio;
    private DateTime datafine;
    private string note;
    private string notescarico;
    private bool? swnotescaricoarrivo;
    /// <summary>
    /// Nullable day number stored as given, with no range check and no link to DataInizio or
    /// DataFine.
    /// </summary>
    private int? giornoarrivo;
    private string riferimento;

    #endregion          // Class members


    #region              Properties

    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }

    public int IdCtrHotel
    {
      get { return idctrhotel; }
      set
      {
        idctrhotel = value;
        base.OnPropertyChanged("IdCtrHotel");
      }
    }

    /// <summary>
    /// The setter stores the value unchanged, whatever its case or length; the two attributes are
    /// only metadata on the property.
    /// </summary>
    [LunghezzaMax(10)]
    [ToUpper(true)]
    public string Riferimento
    {
      get { return riferimento; }
      set
      {
        riferimento = value;
        base.OnPropertyChanged("Riferimento");
        
      }
    }

    public DateTime DataInizio
    {
      get { return datainizio; }
      set
      {
        datainizio = value;
        base.OnPropertyChanged("DataInizio");
      }
    }

    public DateTime DataFine
    {
      get { return datafine; }
      set
      {
        datafine = value;
        base.OnPropertyChanged("DataFine");
      }
    }

    [LunghezzaMax(999)]
    public string Note
    {
      get { return note; }
      set
      {
        note = value;
        base.OnPropertyChanged("Note");
      }
    }

    [LunghezzaMax(50)]
    public string NoteScarico
    {
      get { return notescarico; }
      set
      {
        notescarico = value;
        base.OnPropertyChanged("NoteScarico");
      }
    }

    public bool? swNoteScaricoArrivo
    {
      get { return swnotescaricoarrivo; }
      set
      {
        swnotescaricoarrivo = value;
        base.OnPropertyChanged("swNoteScaricoArrivo");
      }
    }

    public int? GiornoArrivo
    {
      get { return giornoarrivo; }
      set
      {
        giornoarrivo = value;
        base.OnPropertyChanged("GiornoArrivo");
      }
    }
    #endregion       //Properties

    #region         ----- INTERFACCIA IDataErrorInfo ----

    /// <summary>
    /// Always null, so no object-level error text is ever reported; errors come only per column
    /// through the indexer.
    /// </summary>
    public string Error { get { return null; } }

    /// <summary>
    /// Every call runs all three checks whatever columnName is, so IsValid ends up describing the
    /// whole row while the returned text concerns only the asked column. Example: DataInizio set,
    /// DataFine still MinValue, Riferimento "A1": asking for "DataInizio" returns null, yet IsValid
    /// is false because of DataFine.
    /// </summary>
    public string this[string columnName]
    {
      get
      {
        // The reset must come first; without it a row that once failed would keep IsValid false
        // after all fields were filled in.
        base.IsValid = true;
        string msg = "Campo obbligatorio";
        string ris = null;

        // Only the unset default fails; any real date passes, and nothing compares DataFine with
        // DataInizio, so an end before the start is accepted.
        if (DataInizio == DateTime.MinValue)
        {
          base.IsValid = false;
          if (columnName == "DataInizio")
            ris = msg;
        }

        if (DataFine == DateTime.MinValue)
        {
          base.IsValid = false;
          if (columnName == "DataFine")
            ris = msg;
        }
        
        // IsNullOrEmpty rejects null and "", but a string of spaces passes as a filled
        // Riferimento.
        if (String.IsNullOrEmpty(Riferimento))
        {
          base.IsValid = false;
          if (columnName == "Riferimento")
            ris = msg;
        }

        // Null means no error for the asked column; every failing column gets the same fixed
        // message text.
        return ris;
          
      }
    }
    #endregion




  }

  /// <summary>
  /// Season of a contract reference, linked by IdCtrHotelRiferimenti. It carries release data by
  /// days and by date, an optional cancellation policy, and bridator start dates.
  /// </summary>
  public class Ctrhotelstagioni : ZENRELORModel
  {
    private int   id                              ;
    /// <summary>
    /// Key of the owning Ctrhotelriferimenti row; as a plain int it is 0 until assigned.
    /// </summary>
    private int   idctrhotelriferimenti           ;
    private string stagione                        ;
    /// <summary>
    /// Byte range, so 0 to 255 days, or null when none is set; GiorniRelease and DataRelease can
    /// both hold values at once, as nothing here makes them exclusive.
    /// </summary>
    private byte? giornirelease                    ;
    private DateTime? datarelease                    ;
    /// <summary>
    /// Nullable to match Cancellationpolicy.Id, which is also int?, so null stands for no policy
    /// attached.
    /// </summary>
    private int? idcancellationpolicy            ;
    /// <summary>
    /// Like the collection in Ctrhotel, it is not created here and stays null until assigned, so
    /// readers must test it before enumerating.
    /// </summary>
    private ObservableCollection<Ctrhoteldate>    ctrhoteldate                   ;

    #region                 -----  Properties  -----
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }

    public int IdCtrHotelRiferimenti
    {
      get { return idctrhotelriferimenti; }
      set
      {
        idctrhotelriferimenti = value;
        base.OnPropertyChanged("IdCtrHotelRiferimenti");
      }
    }

    /// <summary>
    /// Same length attribute as Riferimento; the setter itself stores any length.
    /// </summary>
    [LunghezzaMax(10)]
    public string Stagione
    {
      get { return stagione; }
      set
      {
        stagione = value;
        base.OnPropertyChanged("Stagione");
      }
    }

    public byte? GiorniRelease
    {
      get { return giornirelease; }
      set
      {
        giornirelease = value;
        base.OnPropertyChanged("GiorniRelease");
      }
    }

    public DateTime? DataRelease
    {
      get { return datarelease; }
      set
      {
        datarelease = value;
        base.OnPropertyChanged("DataRelease");
      }
    }

    public int? IdCancellationPolicy
    {
      get { return idcancellationpolicy; }
      set
      {
        idcancellationpolicy = value;
        base.OnPropertyChanged("IdCancellationPolicy");
      }
    }

    public ObservableCollection<Ctrhoteldate> CtrHotelDate
    {
      get { return ctrhoteldate; }
      set
      {
        ctrhoteldate = value;
        base.OnPropertyChanged("CtrHotelDate");
      }
    }
    #endregion

  }
  /// <summary>
  /// Single start date of a season, tied to Ctrhotelstagioni by IdCtrHotelStagioni; the row has no
  /// end date of its own and no validation.
  /// </summary>
  public class Ctrhoteldate : ZENRELORModel
  {
    private int   id               ;
    private int   idctrhotelstagioni;
    /// <summary>
    /// Non-nullable and unchecked, so a row created without a date keeps DateTime.MinValue.
    /// </summary>
    private DateTime   datainizio       ;

    #region                 -----  Properties  -----
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }

    public int IdCtrHotelStagioni
    {
      get { return idctrhotelstagioni; }
      set
      {
        idctrhotelstagioni = value;
        base.OnPropertyChanged("IdCtrHotelStagioni");
      }
    }

    public DateTime DataInizio
    {
      get { return datainizio; }
      set
      {
        datainizio = value;
        base.OnPropertyChanged("DataInizio");
      }
    }
    #endregion

  }

  /// <summary>
  /// Room type allotted within a season, with bridator prices per service in CtrHotelPrezzi.
  /// </summary>
  public class Ctrhoteltipologie : ZENRELORModel
  {
    private int             id                      ;
    private int             idctrhotelstagioni      ;
    /// <summary>
    /// Id of a Tipologierisorse row; the Tipologia string beside it is a separate copy and is not
    /// refreshed when this id changes.
    /// </summary>
    private int             idtipologierisorse      ;
    private string          tipologia               ;
    /// <summary>
    /// Byte range here, 0 to 255, while NumeroCamereGarantite is an int, and nothing checks that
    /// the guaranteed count stays within NumeroCamere.
    /// </summary>
    private byte?           numerocamere            ;
    private int?            numerocameregarantite   ;
    private int?            contingenterelease      ;
    /// <summary>
    /// An int here, while Ctrhotelstagioni stores GiorniRelease as byte?, so copying a value above
    /// 255 into a season needs an explicit cast and will not fit.
    /// </summary>
    private int?            giornirelease           ;
    
    /// <summary>
    /// Not created here; it stays null until assigned, like the other child collections in this
    /// document.
    /// </summary>
    private ObservableCollection<Ctrhotelprezzi> ctrhotelprezzi;

    #region                 -----  Properties  -----
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }
    
    public int IdCtrHotelStagioni
    {
      get { return idctrhotelstagioni; }
      set
      {
        idctrhotelstagioni = value;
        base.OnPropertyChanged("IdCtrHotelStagioni");
      }
    }

    public int IdTipologieRisorse
    {
      get { return idtipologierisorse; }
      set
      {
        idtipologierisorse = value;
        base.OnPropertyChanged("IdTipologieRisorse");
      }
    }

    public string Tipologia
    {
      get { return tipologia; }
      set
      {
        tipologia = value;
        base.OnPropertyChanged("Tipologia");
      }
    }

    public byte? NumeroCamere
    {
      get { return numerocamere; }
      set
      {
        numerocamere = value;
        base.OnPropertyChanged("NumeroCamere");
      }
    }

    public int? NumeroCamereGarantite
    {
      get { return numerocameregarantite; }
      set
      {
        numerocameregarantite = value;
        base.OnPropertyChanged("NumeroCamereGarantite");
      }
    }

    public int? ContingenteRelease
    {
      get { return contingenterelease; }
      set
      {
        contingenterelease = value;
        base.OnPropertyChanged("ContingenteRelease");
      }
    }

    public int? GiorniRelease
    {
      get { return giornirelease; }
      set
      {
        giornirelease = value;
        base.OnPropertyChanged("GiorniRelease");
      }
    }

    public ObservableCollection<Ctrhotelprezzi> CtrHotelPrezzi
    {
      get { return ctrhotelprezzi; }
      set
      {
        ctrhotelprezzi = value;
        base.OnPropertyChanged("CtrHotelPrezzi");
      }
    }

    /// <summary>
    /// These three are auto-properties, so setting them raises no property-change notification and
    /// a bound view keeps showing the old value.
    /// </summary>
    public int NumeroEccezioni { get; set; }

    public int GiorniAnticipo { get; set; }

    public int GiorniPosticipo { get; set; }
    #endregion

  }
  
  /// <summary>
  /// Prices of one room type for one service, linked to Ctrhoteltipologie by IdCtrHotelTipologie
  /// and to a service by IdServizi; every price is nullable, so an empty price stays distinct from
  /// 0.
  /// </summary>
  public class Ctrhotelprezzi : ZENRELORModel
  {
    private int     id              ;
    private int     idctrhoteltipologie;
    private int     idservizi       ;
    private decimal? prezzo1         ;
    private decimal? prezzodus       ;
    private decimal? prezzo2         ;
    private decimal? prezzo3         ;
    private decimal? prezzo4         ;
    private decimal? prezzo5         ;
    private decimal? valorepasto     ;

    #region                 -----  Properties  -----
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }

    public int IdCtrHotelTipologie
    {
      get { return idctrhoteltipologie; }
      set
      {
        idctrhoteltipologie = value;
        base.OnPropertyChanged("IdCtrHotelTipologie");
      }
    }

    public int IdServizi
    {
      get { return idservizi; }
      set
      {
        idservizi = value;
        base.OnPropertyChanged("IdServizi");
      }
    }

    /// <summary>
    /// The setter stores any decimal; the digit limits named by the two attributes are not checked
    /// in this class.
    /// </summary>
    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo1
    {
      get { return prezzo1; }
      set
      {
        prezzo1 = value;
        base.OnPropertyChanged("Prezzo1");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? PrezzoDUS
    {
      get { return prezzodus; }
      set
      {
        prezzodus = value;
        base.OnPropertyChanged("PrezzoDUS");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo2
    {
      get { return prezzo2; }
      set
      {
        prezzo2 = value;
        base.OnPropertyChanged("Prezzo2");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo3
    {
      get { return prezzo3; }
      set
      {
        prezzo3 = value;
        base.OnPropertyChanged("Prezzo3");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo4
    {
      get { return prezzo4; }
      set
      {
        prezzo4 = value;
        base.OnPropertyChanged("Prezzo4");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo5
    {
      get { return prezzo5; }
      set
      {
        prezzo5 = value;
        base.OnPropertyChanged("Prezzo5");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? ValorePasto
    {
      get { return valorepasto; }
      set
      {
        valorepasto = value;
        base.OnPropertyChanged("ValorePasto");
      }
    }    
    #endregion

  }

  /// <summary>
  /// Season price row tied to a season by IdCtrhotelStagioni and to a Tipipuntiaddebito type, with
  /// monthly and seasonal prices beside the main ones; only Prezzo is validated.
  /// </summary>
  public class Ctrhotelprezzipda : ZENRELORModel, IDataErrorInfo
  {
    private int       id                        ;
    private int       idctrhotelstagioni        ;
    private int       idtipipuntiaddebito       ;
    private short     riferimentoprezzo         ;
    /// <summary>
    /// Non-nullable, so it starts at 0, which the indexer reads as missing: a new row reports
    /// Prezzo as required until a non-zero value is set.
    /// </summary>
    private decimal   prezzo                    ;
    private decimal?  prezzo1                   ;
    private decimal?  prezzomensile             ;
    private decimal?  prezzostagionale          ;
    private string    stagione                  ;
    private Tipipuntiaddebito tipologia         ;

    #region                 -----  Properties  -----
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }
    
    /// <summary>
    /// The property is spelled IdCtrhotelStagioni, with a lower-case h unlike in Ctrhoteltipologie,
    /// and its notification string follows this spelling, so bindings must use it too.
    /// </summary>
    public int IdCtrhotelStagioni
    {
      get { return idctrhotelstagioni; }
      set
      {
        idctrhotelstagioni = value;
        base.OnPropertyChanged("IdCtrhotelStagioni");
      }
    }
    
    public int IdTipiPuntiAddebito
    {
      get { return idtipipuntiaddebito; }
      set
      {
        idtipipuntiaddebito = value;
        base.OnPropertyChanged("IdTipiPuntiAddebito");
      }
    }
    
    public short RiferimentoPrezzo
    {
      get { return riferimentoprezzo; }
      set
      {
        riferimentoprezzo = value;
        base.OnPropertyChanged("RiferimentoPrezzo");
      }
    }

    /// <summary>
    /// Three integer digits here against four in the other price classes; as elsewhere, the setter
    /// itself stores any decimal.
    /// </summary>
    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal Prezzo
    {
      get { return prezzo; }
      set
      {
        prezzo = value;
        base.OnPropertyChanged("Prezzo");
      }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? Prezzo1
    {
      get { return prezzo1; }
      set
      {
        prezzo1 = value;
        base.OnPropertyChanged("Prezzo1");
      }
    }
    
    /// <summary>
    /// PrezzoMensile and PrezzoStagionale are nullable and carry no digit attributes and no
    /// validation.
    /// </summary>
    public decimal? PrezzoMensile
    {
      get { return prezzomensile; }
      set
      {
        prezzomensile = value;
        base.OnPropertyChanged("PrezzoMensile");
      }
    }

    public decimal? PrezzoStagionale
    {
      get { return prezzostagionale; }
      set
      {
        prezzostagionale = value;
        base.OnPropertyChanged("PrezzoStagionale");
      }
    }
    #endregion

    #region         ----- INTERFACCIA IDataErrorInfo ----

    public string Error { get { return null; } }

    public string  this[string columnName]
    {
      get
      {
        // Reset first, then set false only when Prezzo is exactly 0, so a negative price such as
        // -5 passes and leaves IsValid true.
        base.IsValid = true;
        string msg = "Campo obbligatorio";
        string  ris = null;

        if  ( Prezzo == 0)
        {
          base.IsValid = false;
          if (columnName == "Prezzo")
            ris = msg;
        }

        return ris;
          
      }
    }
    #endregion
    #region                 -----  Ext Properties  -----

    public string Stagione
    {
      get { return stagione; }
      set
      {
        stagione = value;
        base.OnPropertyChanged("Stagione");
      }
    }

    /// <summary>
    /// Holds a Tipipuntiaddebito object; setting it does not change IdTipiPuntiAddebito, nor the
    /// reverse, so the caller keeps the two in step.
    /// </summary>
    public Tipipuntiaddebito Tipologia
    {
      get { return tipologia; }
      set
      {
        tipologia = value;
        base.OnPropertyChanged("Tipologia");
      }
    }

    #endregion

    
  }
  /// <summary>
  /// Season price for one service, tied to a season by IdCtrhotelStagioni and to a service by
  /// IdServizi, with both ids and the price required by the indexer.
  /// </summary>
  public class Ctrhotelprezziservizi : ZENRELORModel, IDataErrorInfo
  {
    private int       id                        ;
    private int       idctrhotelstagioni        ;
    private int       idservizi       ;
    private decimal   prezzo                    ;
    private string    stagione                  ;

    private Servizi servizio ;

    #region                 -----  Properties  -----
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }
    
    public int IdCtrhotelStagioni
    {
      get { return idctrhotelstagioni; }
      set
      {
        idctrhotelstagioni = value;
        base.OnPropertyChanged("IdCtrhotelStagioni");
      }
    }
    
    public int IdServizi
    {
      get { return idservizi; }
      set
      {
        idservizi = value;
        base.OnPropertyChanged("IdServizi");
      }
    }
    
    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal Prezzo
    {
      get { return prezzo; }
      set
      {
        prezzo = value;
        base.OnPropertyChanged("Prezzo");
      }
    }
    #endregion

    #region         ----- INTERFACCIA IDataErrorInfo ----

    public string Error { get { return null; } }

    /// <summary>
    /// All three checks run on each call and 0 counts as missing for both ids and the price.
    /// Example: IdCtrhotelStagioni 7, IdServizi 0, Prezzo 12.50: asking for "Prezzo" returns null,
    /// yet IsValid is false because of IdServizi.
    /// </summary>
    public string  this[string columnName]
    {
      get
      {
        base.IsValid = true;
        string msg = "Campo obbligatorio";
        string  ris = null;

        if  ( IdCtrhotelStagioni == 0)
        {
          base.IsValid = false;
          // The column string must be "IdCtrhotelStagioni" with a lower-case h; asking for
          // "IdCtrHotelStagioni" returns null even when the id is 0, although IsValid still turns
          // false.
          if (columnName == "IdCtrhotelStagioni")
            ris = msg;
        }
        
        if  ( IdServizi == 0)
        {
          base.IsValid = false;
          if (columnName == "IdServizi")
            ris = msg;
        }
        
        if  ( Prezzo == 0)
        {
          base.IsValid = false;
          if (columnName == "Prezzo")
            ris = msg;
        }
        return ris;
      }
    }
    #endregion
    #region                 -----  Ext Properties  -----

    public string Stagione
    {
      get { return stagione; }
      set
      {
        stagione = value;
        base.OnPropertyChanged("Stagione");
      }
    }

    /// <summary>
    /// Holds a Servizi object that is not synchronised with IdServizi; validation looks only at the
    /// id, so a row with Servizio set and IdServizi 0 still fails.
    /// </summary>
    public Servizi Servizio
    {
      get { return servizio; }
      set
      {
        servizio = value;
        base.OnPropertyChanged("Servizio");
      }
    }
    #endregion
  }

  /// <summary>
  /// Row linking a reference (IdCtrhotelRiferimenti) and a room type (IdTipologieRisorse) to a date
  /// range, a room count and a text reason, with the type code and description copied as text.
  /// </summary>
  public class Ctrhotelmodifiche : ZENRELORModel
  {
    private int id;
    private int idctrhotelriferimenti;
    private int idtipologierisorse;
    /// <summary>
    /// No validation in this class: both dates default to DateTime.MinValue and DataFine is never
    /// compared with DataInizio.
    /// </summary>
    private DateTime datainizio;
    private DateTime datafine;
    /// <summary>
    /// Plain int defaulting to 0, with no check on sign or on any room total.
    /// </summary>
    private int numerocamere;
    private string motivo;
    /// <summary>
    /// Tipologia and DescrizioneTipologia are text copies that are not refreshed when
    /// IdTipologieRisorse changes.
    /// </summary>
    private string tipologia;
    private string descrizionetipologia;

    #region -- Properties --

    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }

    public int IdCtrhotelRiferimenti
    {
      get { return idctrhotelriferimenti; }
      set
      {
        idctrhotelriferimenti = value;
        base.OnPropertyChanged("IdCtrhotelRiferimenti");
      }
    }
    
    public int IdTipologieRisorse
    {
      get { return idtipologierisorse; }
      set
      {
        idtipologierisorse = value;
        base.OnPropertyChanged("IdTipologieRisorse");
      }
    }
    
    public DateTime DataInizio
    {
      get { return datainizio; }
      set
      {
        datainizio = value;
        base.OnPropertyChanged("DataInizio");
      }
    }
    
    public DateTime DataFine
    {
      get { return datafine; }
      set
      {
        datafine = value;
        base.OnPropertyChanged("DataFine");
      }
    }
    
    public int NumeroCamere
    {
      get { return numerocamere; }
      set
      {
        numerocamere = value;
        base.OnPropertyChanged("NumeroCamere");
      }
    }
    
    public string Motivo
    {
      get { return motivo; }
      set
      {
        motivo = value;
        base.OnPropertyChanged("Motivo");
      }
    }
    
    public string Tipologia
    {
      get { return tipologia; }
      set
      {
        tipologia = value;
        base.OnPropertyChanged("Tipologia");
      }
    }
    
    public string DescrizioneTipologia
    {
      get { return descrizionetipologia; }
      set
      {
        descrizionetipologia = value;
        base.OnPropertyChanged("DescrizioneTipologia");
      }
    }
    #endregion

  }

  public class Cancellationpolicy : ZENRELORModel, IDataErrorInfo
  {
    /// <summary>
    /// Nullable key, so a new policy has a null Id rather than 0, matching the int?
    /// IdCancellationPolicy held by Ctrhotelstagioni.
    /// </summary>
    private int?    id              ;
    private string  descrizione     ;
    private string  testo           ;
    private bool?   swobsoleto      ;

    #region         ----- PROPRIETÀ ----
    public int? Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
      }
    }

    [LunghezzaMax(50)]
    public string Descrizione
    {
      get { return descrizione; }
      set
      {
        descrizione = value;
        base.OnPropertyChanged("Descrizione");
      }
    }

    /// <summary>
    /// Testo is not checked by the indexer, so a policy with an empty text still counts as valid.
    /// </summary>
    [LunghezzaMax(999)]
    public string Testo
    {
      get { return testo; }
      set
      {
        testo = value;
        base.OnPropertyChanged("Testo");
      }
    }

    public bool? swObsoleto
    {
      get { return swobsoleto; }
      set
      {
        swobsoleto = value;
        base.OnPropertyChanged("swObsoleto");
      }
    }
    #endregion

    #region         ----- INTERFACCIA IDataErrorInfo ----

    public string Error { get { return null; } }

    public string  this[string columnName]
    {
      get
      {
        base.IsValid = true;
        string msg = "Campo obbligatorio";
        string  ris = null;

        // Only Descrizione is required; null and "" fail, but a description made only of spaces
        // passes.
        if ( String.IsNullOrEmpty ( Descrizione ) )
        {
          base.IsValid = false;
          if ( columnName == "Descrizione" )
            ris = msg;
        }
        
        return ris;
          
      }
    }
    #endregion

    
  }

  /// <summary>
  /// Flat row joining a room type, bridator season, the service and the prices, with display names for a
  /// single grid. Price changes here do not flow back to Ctrhotelprezzi by themselves.
  /// </summary>
  public class Ctrhoteltipologieprezzi : ZENRELORModel
  {
    /// <summary>
    /// The class has no Id property of its own; each row carries the keys of the price row, the
    /// room type row and the season it joins.
    /// </summary>
    private int     idctrhoteltipologie     ;
    private int     idctrhotelprezzi        ;
    private int     idctrhotelstagioni      ;
    /// <summary>
    /// Stagione, Tipologia and Servizio are display texts stored separately from their ids, so
    /// changing an id leaves the matching text as it was.
    /// </summary>
    private string        stagione                ;
    private int     idtipologierisorse      ;
    private string        tipologia               ;
    private int     idservizi               ;
    private string  servizio                ;
    private decimal? prezzo1                 ;
    private decimal? prezzodus               ;
    private decimal? prezzo2                 ;
    private decimal? prezzo3                 ;
    private decimal? prezzo4                 ;
    private decimal? prezzo5                 ;
    private decimal? valorepasto             ;

    #region                 -----  Properties  -----

    public int IdCtrHotelTipologie
    {
      get { return idctrhoteltipologie; }
      set
      {
        idctrhoteltipologie = value;
        base.OnPropertyChanged("IdCtrHotelTipologie");
      }
    }
    public int IdCtrHotelPrezzi
    {
      get { return idctrhotelprezzi; }
      set
      {
        idctrhotelprezzi = value;
        base.OnPropertyChanged("IdCtrHotelPrezzi");
      }
    }
    
    public int IdCtrHotelStagioni
    {
      get { return idctrhotelstagioni; }
      set
      {
        idctrhotelstagioni = value;
        base.OnPropertyChanged("IdCtrHotelStagioni");
      }
    }
    
    public string Stagione
    {
      get { return stagione; }
      set
      {
        stagione = value;
        base.OnPropertyChanged("Stagione");
      }
    }
    
    public int IdTipologieRisorse
    {
      get { return idtipologierisorse; }
      set
      {
        idtipologierisorse = value;
        base.OnPropertyChanged("IdTipologieRisorse");
      }
    }
    
    public string Tipologia
    {
      get { return tipologia; }
      set
      {
        tipologia = value;
        base.OnPropertyChanged("Tipologia");
      }
    }
    
    public int IdServizi
    {
      get { return idservizi; }
      set
      {
        idservizi = value;
        base.OnPropertyChanged("IdServizi");
      }
    }
    
    public string Servizio
    {
      get { return servizio; }
      set
      {
        servizio = value;
        base.OnPropertyChanged("Servizio");
      }
    }

    /// <summary>
    /// Same digit attributes as in Ctrhotelprezzi, and as there the setter stores any decimal.
    /// </summary>
    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo1
    {
      get { return prezzo1; }
      set
      {
        prezzo1 = value;
        base.OnPropertyChanged("Prezzo1");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? PrezzoDUS
    {
      get { return prezzodus; }
      set
      {
        prezzodus = value;
        base.OnPropertyChanged("PrezzoDUS");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo2
    {
      get { return prezzo2; }
      set
      {
        prezzo2 = value;
        base.OnPropertyChanged("Prezzo2");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo3
    {
      get { return prezzo3; }
      set
      {
        prezzo3 = value;
        base.OnPropertyChanged("Prezzo3");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo4
    {
      get { return prezzo4; }
      set
      {
        prezzo4 = value;
        base.OnPropertyChanged("Prezzo4");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? Prezzo5
    {
      get { return prezzo5; }
      set
      {
        prezzo5 = value;
        base.OnPropertyChanged("Prezzo5");
      }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? ValorePasto
    {
      get { return valorepasto; }
      set
      {
        valorepasto = value;
        base.OnPropertyChanged("ValorePasto");
      }
    }    
    #endregion

  }

  /// <summary>
  /// Room type definition with code, description, bed count, several price-variation values, flags
  /// and a sort order, plus a computed IdTipologiaLetti key and a selection flag for multiple
  /// selection.
  /// </summary>
  public class Tipologierisorse : ZENRELORModel
  {
    private int             id                            ;
    private string          tipo                          ;
    private string          codice                        ;
    private string          descrizione                   ;
    /// <summary>
    /// Nullable bed count; IdTipologiaLetti reads a null here as 0.
    /// </summary>
    private short?          numeroletti                   ;
    private decimal?        percentualevariazioneprezzo   ;
    private bool?           swprezzobase                  ;
    private string          tipoprezzo                    ;
    /// <summary>
    /// The variation values are nullable decimals stored as given; nothing in this class applies
    /// them to a price.
    /// </summary>
    private decimal?        variazioneprezzoadulto        ;
    private decimal?        variazioneprezzoinfante       ;
    private decimal?        variazioneprezzobambino       ;
    private decimal?        variazioneprezzoragazzo       ;
    private decimal?        variazioneprezzousosingola    ;
    private bool?           swtipologiederivateletti      ;
    private bool?           swobsoleto                    ;
    /// <summary>
    /// Nullable, so null means no sort position set, distinct from position 0.
    /// </summary>
    private int?            ordine                        ;

    // SELEZIONE MULTIPLA
    private bool            selezionato                   ;

    #region                 -----  Properties  -----
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        base.OnPropertyChanged("Id");
        // IdTipologiaLetti is computed from Id, so bindings to it only refresh because this extra
        // notification is raised here. The NumeroLetti setter raises no such notification, so a
        // change in bed count alone leaves a bound IdTipologiaLetti showing bridator old value.
        base.OnPropertyChanged("IdTipologiaLetti");
      }
    }
    
    public string Tipo
    {
      get { return tipo; }
      set
      {
        tipo = value;
        base.OnPropertyChanged("Tipo");
      }
    }
    
    public string Codice
    {
      get { return codice; }
      set
      {
        codice = value;
        base.OnPropertyChanged("Codice");
      }
    }
    
    public string Descrizione
    {
      get { return descrizione; }
      set
      {
        descrizione = value;
        base.OnPropertyChanged("Descrizione");
      }
    }
    
    public short? NumeroLetti
    {
      get { return numeroletti; }
      set
      {
        numeroletti = value;
        base.OnPropertyChanged("NumeroLetti");
      }
    }
    
    public decimal? PercentualeVariazionePrezzo
    {
      get { return percentualevariazioneprezzo; }
      set
      {
        percentualevariazioneprezzo = value;
        base.OnPropertyChanged("PercentualeVariazionePrezzo");
      }
    }
    
    public bool? swPrezzoBase
    {
      get { return swprezzobase; }
      set
      {
        swprezzobase = value;
        base.OnPropertyChanged("swPrezzoBase");
      }
    }
    
    public string TipoPrezzo
    {
      get { return tipoprezzo; }
      set
      {
        tipoprezzo = value;
        base.OnPropertyChanged("TipoPrezzo");
      }
    }
    
    public decimal? VariazionePrezzoAdulto
    {
      get { return variazioneprezzoadulto; }
      set
      {
        variazioneprezzoadulto = value;
        base.OnPropertyChanged("VariazionePrezzoAdulto");
      }
    }
    
    public decimal? VariazionePrezzoInfante
    {
      get { return variazioneprezzoinfante; }
      set
      {
        variazioneprezzoinfante = value;
        base.OnPropertyChanged("VariazionePrezzoInfante");
      }
    }
    
    public decimal? VariazionePrezzoBambino
    {
      get { return variazioneprezzobambino; }
      set
      {
        variazioneprezzobambino = value;
        base.OnPropertyChanged("VariazionePrezzoBambino");
      }
    }
    
    public decimal? VariazionePrezzoRagazzo
    {
      get { return variazioneprezzoragazzo; }
      set
      {
        variazioneprezzoragazzo = value;
        base.OnPropertyChanged("VariazionePrezzoRagazzo");
      }
    }
    
    public decimal? VariazionePrezzoUsoSingola
    {
      get { return variazioneprezzousosingola; }
      set
      {
        variazioneprezzousosingola = value;
        base.OnPropertyChanged("VariazionePrezzoUsoSingola");
      }
    }
    
    public bool? swTipologieDerivateLetti
    {
      get { return swtipologiederivateletti; }
      set
      {
        swtipologiederivateletti = value;
        base.OnPropertyChanged("swTipologieDerivateLetti");
      }
    }
    
    public bool? swObsoleto
    {
      get { return swobsoleto; }
      set
      {
        swobsoleto = value;
        base.OnPropertyChanged("swObsoleto");
      }
    }
    
    public int? Ordine
    {
      get { return ordine; }
      set
      {
        ordine = value;
        base.OnPropertyChanged("Ordine");
      }
    }
    #endregion

    /// <summary>
    /// Read-only key combining the room type and bridator bed count, so one room type can appear once
    /// for each bed configuration.
    /// </summary>
    public int IdTipologiaLetti
    {
      get
      {
        // Example: Id 12 with NumeroLetti 3 gives 1203, and with NumeroLetti null gives 1200. The
        // key stays distinct only while NumeroLetti is between 0 and 99: Id 12 with 100 beds gives
        // 1300, the same as Id 13 with 0 beds.
        return  Id * 100 + NumeroLetti.GetValueOrDefault();
      }

    }

    /// <summary>
    /// Plain bool that is never null and starts false; it raises only its own notification and
    /// changes no other field.
    /// </summary>
    public bool Selezionato
    {
      get { return selezionato; }
      set
      {
        selezionato = value;
        base.OnPropertyChanged("Selezionato");
      }
    }
    
  }



}
