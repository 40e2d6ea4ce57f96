/*
 * Defines the bindable model classes for a booking's stay details and their child rows: room
 * types, resources, guests, guest-to-resource links and a pair of adult and child services. Each
 * class keeps private fields behind properties whose setters call the base type's
 * OnPropertyChanged with the property's own name. Every class except Prenotazionirisorseaddebito
 * implements IDataErrorInfo. In those classes the indexer recomputes IsValid over all required
 * fields, but it returns a message only for the column it was asked about. Child rows point to
 * their stay detail either by database Id or by CodiceHashDettaglio. Prenotazionicomponenti links
 * a guest to an arrival room through CameraArrivo, which creates or updates a
 * Prenotazionicomponentirisorse.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Newtonsoft.Json;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using System.Xml.Serialization;

namespace Prenotazioni.Model
{
  /// <summary>
  /// A single stay inside a booking, with its arrival and departure dates and times. It holds the
  /// collections of everything attached to that stay: room types, rooms, resources, guests,
  /// charges, accounts, discounts and meals. Validation requires the booking Id, both dates and a
  /// non-empty Descrizione.
  /// </summary>
  [Serializable]
  public class Prenotazionidettaglio : ZENRELORModel, IDataErrorInfo
  {
    private int id;

    public int Id
    {
      get { return id; }
      set { id = value; OnPropertyChanged("Id"); }
    }

    private int idprenotazione;

    public int IdPrenotazione
    {
      get { return idprenotazione; }
      set { idprenotazione = value; OnPropertyChanged("IdPrenotazione"); }
    }

    private DateTime dataarrivo;

    public DateTime DataArrivo
    {
      get { return dataarrivo; }
      set { dataarrivo = value; OnPropertyChanged("DataArrivo"); }
    }

    private DateTime datapartenza;

    public DateTime DataPartenza
    {
      get { return datapartenza; }
      set { datapartenza = value; OnPropertyChanged("DataPartenza"); }
    }

    private string descrizione;

    [LunghezzaMax(30)]
    public string Descrizione
    {
      get { return descrizione; }
      set { descrizione = value; OnPropertyChanged("Descrizione"); }
    }

    private TimeSpan? oraarrivo;

    public TimeSpan? OraArrivo
    {
      get { return oraarrivo; }
      set { oraarrivo = value; OnPropertyChanged("OraArrivo"); }
    }

    private string pastoarrivo;

    [LunghezzaMax(1)]
    public string PastoArrivo
    {
      get { return pastoarrivo; }
      set { pastoarrivo = value; OnPropertyChanged("PastoArrivo"); }
    }

    /// <summary>
    /// Raise on Change
    /// </summary>
    public delegate void CambioTipologiaContrattuale(int? valore);

    /// <summary>
    /// The event starts out with an empty handler, so raising it works even when nobody has
    /// subscribed. It becomes null only after RimuoviEventi, and the setter below checks for null
    /// before raising it.
    /// </summary>
    public event CambioTipologiaContrattuale CambioTipologiaContrattualeEvent = (valore) =>
    {

    };
        
    private int? idctrhoteltipologie;
        
    public int? IdCtrHotelTipologie
    {
      get { return idctrhoteltipologie; }
      // Handlers get the previous value, not the new one. The new value can still be read from
      // IdCtrHotelTipologie, because the field is already updated when the event runs.
      set {
        int? valoreprecedente = idctrhoteltipologie;
        idctrhoteltipologie = value; 
        // The lifted int? comparison treats null as a distinct value. For example, going from null
        // to 5 raises the event with null, and going from 5 to null raises it with 5. Setting the
        // same value again (5 to 5, or null to null) does not raise the event, but it still raises
        // the PropertyChanged notice below.
        if (idctrhoteltipologie != valoreprecedente && CambioTipologiaContrattualeEvent != null)
          CambioTipologiaContrattualeEvent(valoreprecedente); 
        // The property notice comes after the event. Handlers therefore run before bound views see
        // the new type.
        OnPropertyChanged("IdCtrHotelTipologie"); 
      }
    }

    /// <summary>
    /// Removes every subscriber at once, including the initial empty handler. After this call, type
    /// changes only raise the PropertyChanged notice. Adding a handler again with += makes the
    /// event work once more.
    /// </summary>
    public void RimuoviEventi()
    {
      CambioTipologiaContrattualeEvent = null;
    }

    private TimeSpan? orapartenza;

    public TimeSpan? OraPartenza
    {
      get { return orapartenza; }
      set { orapartenza = value; OnPropertyChanged("OraPartenza"); }
    }

    private int? idvoloarrivo;

    public int? IdVoloArrivo
    {
      get { return idvoloarrivo; }
      set { idvoloarrivo = value; OnPropertyChanged("IdVoloArrivo"); }
    }

    private int? idvolopartenza;

    public int? IdVoloPartenza
    {
      get { return idvolopartenza; }
      set { idvolopartenza = value; OnPropertyChanged("IdVoloPartenza"); }
    }

    private bool? swlatecheckout;

    public bool? swLateCheckout
    {
      get { return swlatecheckout; }
      set { swlatecheckout = value; OnPropertyChanged("swLateCheckout"); }
    }

    private TimeSpan? oracolazione;

    public TimeSpan? OraColazione
    {
      get { return oracolazione; }
      set { oracolazione = value; OnPropertyChanged("OraColazione"); }
    }

    /// <summary>
    /// Each list setter raises a notice only when the whole collection is replaced. Adding or
    /// removing items is reported by the ObservableCollection's own change events, not by this
    /// property.
    /// </summary>
    private ObservableCollection<Prenotazionitipologie> listatipologie;

    public ObservableCollection<Prenotazionitipologie> ListaTipologie
    {
      get { return listatipologie; }
      set { listatipologie = value; OnPropertyChanged("ListaTipologie"); }
    }

    private ObservableCollection<Prenotazionirisorse> listacamere;

    public ObservableCollection<Prenotazionirisorse> ListaCamere
    {
      get { return listacamere; }
      set { listacamere = value; OnPropertyChanged("ListaCamere"); }
    }

    private ObservableCollection<Prenotazionirisorse> listarisorse;

    public ObservableCollection<Prenotazionirisorse> ListaRisorse
    {
      get { return listarisorse; }
      set { listarisorse = value; OnPropertyChanged("ListaRisorse"); }
    }

    private ObservableCollection<Prenotazionicomponenti> listacomponenti;

    public ObservableCollection<Prenotazionicomponenti> ListaComponenti
    {
      get { return listacomponenti; }
      set { listacomponenti = value; OnPropertyChanged("ListaComponenti"); }
    }

    private ObservableCollection<Prenotazioniaddebiti> listaaddebiti;

    public ObservableCollection<Prenotazioniaddebiti> ListaAddebiti
    {
      get { return listaaddebiti; }
      set { listaaddebiti = value; OnPropertyChanged("ListaAddebiti"); }
    }

    private ObservableCollection<Prenotazioniconti> listaconti;

    public ObservableCollection<Prenotazioniconti> ListaConti
    {
      get { return listaconti; }
      set { listaconti = value; OnPropertyChanged("ListaConti"); }
    }

    private ObservableCollection<Prenotazionisconti> listasconti;

    public ObservableCollection<Prenotazionisconti> ListaSconti
    {
      get { return listasconti; }
      set { listasconti = value; OnPropertyChanged("ListaSconti"); }
    }

    private ObservableCollection<Prenotazionipasti> listapasti;

    public ObservableCollection<Prenotazionipasti> ListaPasti
    {
      get { return listapasti; }
      set { listapasti = value; OnPropertyChanged("ListaPasti"); }
    }

    [XmlIgnore]
    public int CodiceHash { get; private set; }

    /// <summary>
    /// Unlike most properties here, this flag and Selezione are plain auto-properties. Setting them
    /// raises no PropertyChanged, so a bound view will not refresh by itself.
    /// </summary>
    public bool swModificato { get; set; }

    public bool Selezione { get; set; }

    /// <summary>
    /// Durata and the totals below are stored values. Nothing in this class computes them from the
    /// dates or the lists, so whoever fills the lists must also keep these values in step.
    /// </summary>
    private int durata;

    public int Durata
    {
      get { return durata; }
      set { durata = value; OnPropertyChanged("Durata"); }
    }

    private int totalecamere;

    public int TotaleCamere
    {
      get { return totalecamere; }
      set { totalecamere = value; OnPropertyChanged("TotaleCamere"); }
    }

    private int totalecameret;
    
    public int TotaleCamereT
    {
      get { return totalecameret; }
      set { totalecameret = value; OnPropertyChanged("TotaleCamereT"); }
    }

    private int totaleospiti;
    
    public int TotaleOspiti
    {
      get { return totaleospiti; }
      set { totaleospiti=value; OnPropertyChanged("TotaleOspiti"); }
    }
    

    public string Error
    {
      // Always null, so there is never an object-level error message. All messages come from the
      // column indexer.
      get { return null; }
    }

    /// <summary>
    /// Every call checks all four required fields and sets IsValid for the whole object. It returns
    /// the message only when the failing field is the one requested. For example, with
    /// IdPrenotazione = 0 and a Descrizione filled in, asking for "Descrizione" returns null, but
    /// IsValid ends up false.
    /// </summary>
    public string this[string columnName]
    {
      get
      {
        // IsValid is reset first, so its value always reflects the most recent indexer call and
        // not an earlier failure.
        IsValid = true;
        string errore = "Campo obbligatorio";
        string messaggio = null;

        if (IdPrenotazione == 0)
        {
          IsValid = false;
          if(columnName=="IdPrenotazione")
            messaggio = errore;
        }

        // A default DateTime equals DateTime.MinValue, so this check catches a date that was never
        // set.
        if (DataArrivo == DateTime.MinValue)
        {
          IsValid = false;
          if (columnName == "DataArrivo")
            messaggio = errore;
        }

        if (DataPartenza == DateTime.MinValue)
        {
          IsValid = false;
          if (columnName == "DataPartenza")
            messaggio = errore;
        }

        // Both null and "" count as missing. A string of spaces passes.
        if (string.IsNullOrEmpty(Descrizione))
        {
          IsValid = false;
          if (columnName == "Descrizione")
            messaggio = errore;
        }

        return messaggio;
      }
    }

    public Prenotazionidettaglio()
    {
      // GetHashCode is taken once, at construction, and kept. The value stays fixed for the
      // object's lifetime even if fields change later. Children link back to this value through
      // their CodiceHashDettaglio. It is excluded from XML, so a deserialized copy gets bridator own
      // value from bridator own constructor.
      CodiceHash = GetHashCode();
    }
  }

  /// <summary>
  /// This is a room type contracted for a stay detail, with bridator quantity and guest count.
  /// </summary>
  [Serializable]
  public class Prenotazionitipologie : ZENRELORModel, IDataErrorInfo
  {
    private int id;

    public int Id
    {
      get { return id; }
      set { id=value; OnPropertyChanged("Id"); }
    }

    private int idprenotazionidettaglio;

    public int IdPrenotazioniDettaglio
    {
      get { return idprenotazionidettaglio; }
      set { idprenotazionidettaglio=value; OnPropertyChanged("IdPrenotazioniDettaglio"); }
    }

    private int idtipologierisorse;

    public int IdTipologieRisorse
    {
      get { return idtipologierisorse; }
      set { idtipologierisorse=value; OnPropertyChanged("IdTipologieRisorse"); }
    }

    private int quantita;

    [CifreIntere(3)]
    public int Quantita
    {
      get { return quantita; }
      set { quantita=value; OnPropertyChanged("Quantita"); }
    }

    /// <summary>
    /// This property is nullable and is not checked by the indexer, so a room type may have no
    /// guest count at all.
    /// </summary>
    private int? numeroospiti;

    [CifreIntere(3)]
    public int? NumeroOspiti
    {
      get { return numeroospiti; }
      set { numeroospiti=value; OnPropertyChanged("NumeroOspiti");}
    }

    private int? idpreparazionecamera;

    public int? IdPreparazioneCamera
    {
      get { return idpreparazionecamera; }
      set { idpreparazionecamera = value; OnPropertyChanged("IdPreparazioneCamera"); }
    }

    private string notegovernante;

    [LunghezzaMax(70)]
    public string NoteGovernante
    {
      get { return notegovernante; }
      set { notegovernante = value; OnPropertyChanged("NoteGovernante"); }
    }

    private DateTime? datanotegovernante;

    public DateTime? DataNoteGovernante
    {
      get { return datanotegovernante; }
      set { datanotegovernante = value; OnPropertyChanged("DataNoteGovernante"); }
    }

    public string Error
    {
      get { return null; }
    }

    public string this[string columnName]
    {
      get
      {
        // Same pattern as the stay detail. IsValid covers the parent link, the resource type and
        // the quantity together, and only the requested column gets the "Campo obbligatorio"
        // message.
        IsValid = true;
        string errore = "Campo obbligatorio";
        string messaggio = null;

        if (IdPrenotazioniDettaglio == 0)
        {
          IsValid = false;
          if (columnName == "IdPrenotazioniDettaglio")
            messaggio = errore;
        }

        if (IdTipologieRisorse == 0)
        {
          IsValid = false;
          if (columnName == "IdTipologieRisorse")
            messaggio = errore;
        }

        // A quantity of 0 is rejected. A negative quantity is not zero, so it passes this check.
        if (Quantita == 0)
        {
          IsValid = false;
          if (columnName == "Quantita")
            messaggio = errore;
        }

        return messaggio;
      }
    }

    /// <summary>
    /// An array rather than an observable collection. Changing one element raises no notice, only
    /// assigning a new array does.
    /// </summary>
    private int[] camereoccupate;

    public int[] CamereOccupate
    {
      get { return camereoccupate; }
      set { camereoccupate = value; OnPropertyChanged("CamereOccupate"); }
    }

    private string codicetipologia;
     
    public string CodiceTipologia
    {
      get { return codicetipologia; }
      set { codicetipologia = value; OnPropertyChanged("CodiceTipologia"); }
    }

    /// <summary>
    /// A plain auto-property with no notice. It stores the parent detail's CodiceHash, so the row
    /// can be matched to its detail before the detail has a database Id.
    /// </summary>
    public int CodiceHashDettaglio { get; set; }

    public string DescrizioneTipologia { get; set; }

  }

  /// <summary>
  /// A specific resource, such as a room, assigned to a stay detail. It stores a guest breakdown,
  /// prices, a period with optional times, a meal code, notes and the matching database entity.
  /// Validation requires the parent link, the resource, a non-zero guest count and the start and
  /// end dates.
  /// </summary>
  [Serializable]
  public class Prenotazionirisorse : ZENRELORModel, IDataErrorInfo
  {
    private int id;

    public int Id
    {
      get { return id; }
      set { id=value; OnPropertyChanged("Id"); }
    }

    private int idprenotazionidettaglio;

    public int IdPrenotazioniDettaglio
    {
      get { return idprenotazionidettaglio; }
      set { idprenotazionidettaglio=value; OnPropertyChanged("IdPrenotazioniDettaglio"); }
    }

    private int idrisorsa;

    public int IdRisorsa
    {
      get { return idrisorsa; }
      set { idrisorsa=value; OnPropertyChanged("IdRisorsa"); }
    }

    /// <summary>
    /// Unlike the nullable guest counts by age group below, this count is a plain int. The indexer
    /// checks it, and OspitiDaAssegnare is computed from it.
    /// </summary>
    private int numeroospiti;

    public int NumeroOspiti
    {
      get { return numeroospiti; }
      set { numeroospiti=value; OnPropertyChanged("NumeroOspiti"); }
    }

    private string notegovernante;

    [LunghezzaMax(70)]
    public string NoteGovernante
    {
      get { return notegovernante; }
      set { notegovernante=value; OnPropertyChanged("NoteGovernante"); }
    }

    private string noteristorante;

    [LunghezzaMax(70)]
    public string NoteRistorante
    {
      get { return noteristorante; }
      set { noteristorante = value; OnPropertyChanged("NoteRistorante"); }
    }

    private DateTime? datanoteristorante;

    public DateTime? DataNoteRistorante
    {
      get { return datanoteristorante; }
      set { datanoteristorante = value; OnPropertyChanged("DataNoteRistorante"); }
    }

    private DateTime? datainizio;
    
    public DateTime? DataInizio
    {
      get { return datainizio; }
      set { datainizio=value; OnPropertyChanged("DataInizio"); }
    }

    private DateTime? datafine;
    
    public DateTime? DataFine
    {
      get { return datafine; }
      set { datafine=value; OnPropertyChanged("DataFine"); }
    }
        
    private int? idprovenienza;
    public int? IdProvenienza
    {
      get { return idprovenienza; }
      set { idprovenienza = value; OnPropertyChanged("IdProvenienza"); }
    }
      

    private int? idpreparazionecamera;
    public int? IdPreparazioneCamera
    {
      get { return idpreparazionecamera; }
      set { idpreparazionecamera = value; OnPropertyChanged("IdPreparazioneCamera"); }
    }

    private bool? swnuovoarrivo;

    public bool? swNuovoArrivo
    {
      get { return swnuovoarrivo; }
      set { swnuovoarrivo = value; OnPropertyChanged("swNuovoArrivo"); }
    }

    private decimal? quantitarisorsa;

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? QuantitaRisorsa
    {
      get { return quantitarisorsa; }
      set { quantitarisorsa = value; OnPropertyChanged("QuantitaRisorsa"); }
    }

    private int? numeroadulti;

    public int? NumeroAdulti
    {
      get { return numeroadulti; }
      set { numeroadulti = value; OnPropertyChanged("NumeroAdulti"); }
    }

    private int? numerobambini;

    public int? NumeroBambini
    {
      get { return numerobambini; }
      set { numerobambini = value; OnPropertyChanged("NumeroBambini"); }
    }

    private decimal? prezzoadulti;

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? PrezzoAdulti
    {
      get { return prezzoadulti; }
      set { prezzoadulti = value; OnPropertyChanged("PrezzoAdulti"); }
    }

    private decimal? prezzobambini;

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? PrezzoBambini
    {
      get { return prezzobambini; }
      set { prezzobambini = value; OnPropertyChanged("PrezzoBambini"); }
    }

    private int? numeroinfanti;

    public int? NumeroInfanti
    {
      get { return numeroinfanti; }
      set { numeroinfanti = value; OnPropertyChanged("NumeroInfanti"); }
    }
        
    private int? numeroragazzi;

    public int? NumeroRagazzi
    {
      get { return numeroragazzi; }
      set { numeroragazzi = value; OnPropertyChanged("NumeroRagazzi"); }
    }

    private TimeSpan? orainizio;

    public TimeSpan? OraInizio
    {
      get { return orainizio; }
      set { orainizio = value; OnPropertyChanged("OraInizio"); }
    }

    private TimeSpan? orafine;

    public TimeSpan? OraFine
    {
      get { return orafine; }
      set { orafine = value; OnPropertyChanged("OraFine"); }
    }

    private int? idpuntiaddebito;

    public int? IdPuntiAddebito
    {
      get { return idpuntiaddebito; }
      set { idpuntiaddebito = value; OnPropertyChanged("IdPuntiAddebito"); }
    }

    /// <summary>
    /// Holds "L", "D" or null. The two bool properties at the end of the class read and write this
    /// value. Setting Pasto directly raises a notice only for "Pasto", not for PastoLunch or
    /// PastoDinner.
    /// </summary>
    private string pasto;

    public string Pasto
    {
      get { return pasto; }
      set { pasto = value; OnPropertyChanged("Pasto"); }
    }
        
    private DateTime? datanotegovernante;

    public DateTime? DataNoteGovernante
    {
      get { return datanotegovernante; }
      set { datanotegovernante = value; OnPropertyChanged("DataNoteGovernante"); }
    }

    public string Error
    {
      get { return null; }
    }

    public string this[string columnName]
    {
      get
      {
        // Every call checks all five conditions and sets IsValid from them. It returns the message
        // only when the requested column is one of the failing ones.
        IsValid = true;
        string errore = "Campo obbligatorio";
        string messaggio = null;

        if (IdPrenotazioniDettaglio == 0)
        {
          IsValid = false;
          if (columnName == "IdPrenotazioniDettaglio")
            messaggio = errore;
        }

        if (IdRisorsa == 0)
        {
          IsValid = false;
          if (columnName == "IdRisorsa")
            messaggio = errore;
        }

        if (NumeroOspiti == 0)
        {
          IsValid = false;
          if (columnName == "NumeroOspiti")
            messaggio = errore;
        }

        // DataInizio and DataFine are nullable. A null value is not equal to DateTime.MinValue, so
        // an unset nullable date passes this check. Only an explicit MinValue is flagged.
        if (DataInizio == DateTime.MinValue)
        {
          IsValid = false;
          if (columnName == "DataInizio")
            messaggio = errore;
        }

        if (DataFine == DateTime.MinValue)
        {
          IsValid = false;
          if (columnName == "DataFine")
            messaggio = errore;
        }

        return messaggio;
      }
    }

    private string codicerisorsa;

    public string CodiceRisorsa
    {
      get { return codicerisorsa; }
      set { codicerisorsa = value; OnPropertyChanged("CodiceRisorsa"); }
    }

    private string preparazione;

    public string Preparazione
    {
      get { return preparazione; }
      set { preparazione = value; OnPropertyChanged("Preparazione"); }
    }

    /// <summary>
    /// This is taken from GetHashCode in the constructor below, and the setter is private, so the
    /// value cannot be changed afterwards. It is left out of XML in the same way as the stay
    /// detail's CodiceHash.
    /// </summary>
    [XmlIgnore]
    public int CodiceHash { get; private set; }

    public int CodiceHashDettaglio { get; set; }

    /// <summary>
    /// Every new instance takes its hash at creation. A copy built by a serializer goes through
    /// this constructor and gets a new hash, not the hash of the object it was copied from.
    /// </summary>
    public Prenotazionirisorse()
    {
      CodiceHash = GetHashCode();
    }

    /// <summary>
    /// Json.NET skips this property, so the database entity is not included in JSON output. The
    /// property has no XmlIgnore.
    /// </summary>
    [JsonIgnore]
    public Libreria.Model.prenotazionirisorse IstanzaDatabase { get; set; }

    private int ospitiassegnati;

    public int OspitiAssegnati
    {
      get { return ospitiassegnati; }
      set { ospitiassegnati = value; OnPropertyChanged("OspitiAssegnati"); }
    }

    /// <summary>
    /// Computed every time it is read, and it raises no notice of its own. A view bound to it will
    /// not refresh when NumeroOspiti or OspitiAssegnati change.
    /// </summary>
    public int OspitiDaAssegnare
    {
      get
      {
        // For example, 4 guests with 1 assigned gives 3. Nothing prevents a negative result: with
        // 4 guests and 5 assigned it returns -1.
        return NumeroOspiti - OspitiAssegnati;
      }
    }

    public bool Selezione { get; set; }

    private string elencoospiti;

    public string ElencoOspiti
    {
      get { return elencoospiti; }
      set { elencoospiti = value; OnPropertyChanged("ElencoOspiti"); }
    }

    private int idtipologierisorse;

    public int IdTipologieRisorse
    {
      get { return idtipologierisorse; }
      set { idtipologierisorse = value; OnPropertyChanged("IdTipologieRisorse"); }
    }

    /// <summary>
    /// Lunch and dinner share the single Pasto field, so at most one of them can be true. Setting
    /// PastoLunch to true replaces a "D" with "L".
    /// </summary>
    public bool PastoLunch
    {
      get
      {
        return Pasto == "L";
      }

      set
      {
        // Setting this to false clears Pasto completely, whatever it held. For example, with Pasto
        // = "D", setting PastoLunch = false also turns dinner off.
        if (value == true)
          Pasto = "L";
        else
          Pasto = null;
        // Both notices are raised because a change to Pasto can flip either flag. The Pasto setter
        // has already raised its own notice.
        OnPropertyChanged("PastoLunch");
        OnPropertyChanged("PastoDinner");
      }
    }

    /// <summary>
    /// The mirror of PastoLunch for "D". Setting it to false also clears a lunch selection.
    /// </summary>
    public bool PastoDinner
    {
      get
      {
        return Pasto == "D";
      }

      set
      {
        if (value == true)
          Pasto = "D";
        else
          Pasto = null;
        OnPropertyChanged("PastoLunch");
        OnPropertyChanged("PastoDinner");
      }
    }

  }

  /// <summary>
  /// Pairs one Servizi for adults with one for children. It is not marked Serializable and has no
  /// validation indexer.
  /// </summary>
  public class Prenotazionirisorseaddebito : ZENRELORModel
  {

    private Servizi servizioadulto;

    public Servizi ServizioAdulto
    {
      get { return servizioadulto; }
      set { servizioadulto=value; OnPropertyChanged("ServizioAdulto"); }
    }

    private Servizi serviziobambino;

    public Servizi ServizioBambino
    {
      get { return serviziobambino; }
      set { serviziobambino=value; OnPropertyChanged("ServizioBambino"); }
    }

  }
  
  /// <summary>
  /// A guest staying in a stay detail. It holds the registry link, check-in and check-out data with
  /// the user who did each, tax fields, the room changes in ListaCambi and the arrival room.
  /// Validation requires only the parent detail Id.
  /// </summary>
  [Serializable]
  public class Prenotazionicomponenti : ZENRELORModel, IDataErrorInfo
  {
    private int id;

    public int Id
    {
      get { return id; }
      set { id=value; OnPropertyChanged("Id"); }
    }

    private int idprenotazionidettaglio;

    public int IdPrenotazioniDettaglio
    {
      get { return idprenotazionidettaglio; }
      set { idprenotazionidettaglio=value; OnPropertyChanged("IdPrenotazioniDettaglio"); }
    }

    private int? idanagrafica;

    public int? IdAnagrafica
    {
      get { return idanagrafica; }
      set { idanagrafica=value; OnPropertyChanged("IdAnagrafica"); }
    }

    private bool? swpresente;

    public bool? swPresente
    {
      get { return swpresente; }
      set { swpresente=value; OnPropertyChanged("swPresente"); }
    }

    /// <summary>
    /// This flag, TooltipInOut, the two dates and swPresenzaCarta are auto-properties. They raise
    /// no PropertyChanged when set.
    /// </summary>
    public bool swpresenzadocumento { get; set; }

    private string codiceresidenzaistat;

    [LunghezzaMax(4)]
    public string CodiceResidenzaIstat
    {
      get { return codiceresidenzaistat; }
      set { codiceresidenzaistat = value; OnPropertyChanged("CodiceResidenzaIstat"); }
    }

    private string esenzionetassasoggiorno;

    [LunghezzaMax(10)]
    public string EsenzioneTassaSoggiorno
    {
      get { return esenzionetassasoggiorno; }
      set { esenzionetassasoggiorno = value; OnPropertyChanged("EsenzioneTassaSoggiorno"); }
    }

    private decimal? tassasoggiornoeffettuata;

    public decimal? TassaSoggiornoEffettuata
    {
      get { return tassasoggiornoeffettuata; }
      set { tassasoggiornoeffettuata = value; OnPropertyChanged("TassaSoggiornoEffettuata"); }
    }

    private bool? swforzaturatassacliente;

    public bool? swForzaturaTassaCliente
    {
      get { return swforzaturatassacliente; }
      set { swforzaturatassacliente = value; OnPropertyChanged("swForzaturaTassaCliente"); }
    }

    private bool? swbloccoaddebiti;

    public bool? swBloccoAddebiti
    {
      get { return swbloccoaddebiti; }
      set { swbloccoaddebiti = value; OnPropertyChanged("swBloccoAddebiti"); }
    }

    private string avviso;

    public string Avviso
    {
      get { return avviso; }
      set { avviso = value; OnPropertyChanged("Avviso"); }
    }

    private int? idanagraficaintestazione;

    public int? IdAnagraficaIntestazione
    {
      get { return idanagraficaintestazione; }
      set { idanagraficaintestazione = value; OnPropertyChanged("IdAnagraficaIntestazione"); }
    }

    private DateTime? dataoracheckin;

    public DateTime? DataOraCheckin
    {
      get { return dataoracheckin; }
      set { dataoracheckin = value; OnPropertyChanged("DataOraCheckin"); }
    }

    public string TooltipInOut
    {
      get; set;
    }

    private string utentecheckin;

    public string UtenteCheckin
    {
      get { return utentecheckin; }
      set { utentecheckin = value; OnPropertyChanged("UtenteCheckin"); }
    }

    private DateTime? dataoracheckout;

    public DateTime? DataOraCheckout
    {
      get { return dataoracheckout; }
      set { dataoracheckout = value; OnPropertyChanged("DataOraCheckout"); }
    }

    private string utentecheckout;

    public string UtenteCheckout
    {
      get { return utentecheckout; }
      set { utentecheckout = value; OnPropertyChanged("UtenteCheckout"); }
    }

    public string Error
    {
      get { return null; }
    }

    /// <summary>
    /// Only IdPrenotazioniDettaglio is required. IsValid therefore depends on that one field,
    /// whatever column is asked for.
    /// </summary>
    public string this[string columnName]
    {
      get
      {
        IsValid = true;
        string errore = "Campo obbligatorio";
        string messaggio = null;

        if (IdPrenotazioniDettaglio == 0)
        {
          IsValid = false;
          if (columnName == "IdPrenotazioniDettaglio")
            messaggio = errore;
        }

        return messaggio;
      }
    }

    private Anagrafica anagrafica;

    public Anagrafica Anagrafica
    {
      get { return anagrafica; }
      set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
    }

    private int progressivo;

    public int Progressivo
    {
      get { return progressivo; }
      set { progressivo=value; OnPropertyChanged("Progressivo"); }
    }

    /// <summary>
    /// Each item links this guest to a resource through Prenotazionicomponentirisorse. The arrival
    /// link in IstanzaCameraArrivo is kept separately and is not added to this list here.
    /// </summary>
    private ObservableCollection<Prenotazionicomponentirisorse> listacambi;

    public ObservableCollection<Prenotazionicomponentirisorse> ListaCambi
    {
      get { return listacambi; }
      set { listacambi=value; OnPropertyChanged("ListaCambi"); }
    }

    /// <summary>
    /// Normally set by the CameraArrivo setter. Assigning it directly does not update CameraArrivo,
    /// so the two can hold different resources.
    /// </summary>
    private Prenotazionicomponentirisorse istanzacameraarrivo;

    public Prenotazionicomponentirisorse IstanzaCameraArrivo
    {
      get { return istanzacameraarrivo; }
      set { istanzacameraarrivo=value; OnPropertyChanged("IstanzaCameraArrivo"); }
    }

    private Prenotazionirisorse cameraarrivo;

    public Prenotazionirisorse CameraArrivo
    {
      get { return cameraarrivo; }
      // The notice for CameraArrivo is raised before IstanzaCameraArrivo is updated. A null value
      // drops the instance. A non-null value reuses the existing instance and only replaces bridator
      // Risorsa. This keeps any Id and link fields already stored on it.
      set
      {
        cameraarrivo = value;
        OnPropertyChanged("CameraArrivo");
        if (value == null)
          IstanzaCameraArrivo = null;
        else
        {
          // A link created here has zero IdPrenotazioniComponenti and IdPrenotazioniRisorse. Its
          // validation indexer reports it as invalid until both Ids are set.
          if (IstanzaCameraArrivo == null)
            IstanzaCameraArrivo = new Prenotazionicomponentirisorse();
          // Only the Risorsa object is assigned. The link's IdPrenotazioniRisorse is not copied
          // from value.Id, so it keeps whatever it had before, which is zero on a new link.
          IstanzaCameraArrivo.Risorsa = value;
        }
      }
    }
        
    private ObservableCollection<Addebiti> listaaddebiti;

    public ObservableCollection<Addebiti> ListaAddebiti
    {
      get { return listaaddebiti; }
      set { listaaddebiti = value; OnPropertyChanged("ListaAddebiti"); }
    }

    private bool selezione;

    /// <summary>
    /// Unlike Selezione on the detail and resource classes, this one raises a notice, so bound
    /// check boxes follow changes made from code.
    /// </summary>
    public bool Selezione
    {
      get { return selezione; }
      set { selezione=value; OnPropertyChanged("Selezione"); }
    }

    private int codicehashdettaglio;

    /// <summary>
    /// Holds the parent detail's CodiceHash so the guest can be matched to its detail. Here the
    /// setter raises a notice, unlike the plain auto-property used on Prenotazionitipologie and
    /// Prenotazionirisorse.
    /// </summary>
    public int CodiceHashDettaglio
    {
      get { return codicehashdettaglio; }
      set { codicehashdettaglio=value; OnPropertyChanged("CodiceHashDettaglio"); }
    }

    /// <summary>
    /// These guest-level dates are separate from the parent detail's dates and from the resource's
    /// period. Nothing in this class keeps them in step.
    /// </summary>
    public DateTime DataArrivo { get; set; }
    public DateTime DataPartenza { get; set; }

    public bool swPresenzaCarta { get; set; }

  }

  /// <summary>
  /// Links one guest (IdPrenotazioniComponenti) to one resource row (IdPrenotazioniRisorse), with
  /// the resource object held in Risorsa. Both Ids are required for the row to be valid.
  /// </summary>
  [Serializable]
  public class Prenotazionicomponentirisorse : ZENRELORModel, IDataErrorInfo
  {
    private int id;

    public int Id
    {
      get { return id; }
      set { id=value; OnPropertyChanged("Id"); }
    }

    private int idprenotazionicomponenti;

    public int IdPrenotazioniComponenti
    {
      get { return idprenotazionicomponenti; }
      set { idprenotazionicomponenti=value; OnPropertyChanged("IdPrenotazioniComponenti"); }
    }

    private int idprenotazionirisorse;

    public int IdPrenotazioniRisorse
    {
      get { return idprenotazionirisorse; }
      set { idprenotazionirisorse=value; OnPropertyChanged("IdPrenotazioniRisorse"); }
    }

    private Prenotazionirisorse risorsa;

    public Prenotazionirisorse Risorsa
    {
      get { return risorsa; }
      set { risorsa=value; OnPropertyChanged("Risorsa"); }
    }

    public string Error
    {
      get { return null; }
    }

    public string this[string columnName]
    {
      get
      {
        // The reset and checks follow the same pattern as the other indexers. After any call,
        // IsValid is false if either Id is zero, whichever column was requested.
        IsValid = true;
        string errore = "Campo obbligatorio";
        string messaggio = null;

        if (IdPrenotazioniComponenti == 0)
        {
          IsValid = false;
          if (columnName == "IdPrenotazioniComponenti")
            messaggio = errore;
        }

        if (IdPrenotazioniRisorse == 0)
        {
          IsValid = false;
          if (columnName == "IdPrenotazioniRisorse")
            messaggio = errore;
        }

        return messaggio;
      }
    }
  }

}
