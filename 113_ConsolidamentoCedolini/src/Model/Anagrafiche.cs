/*
 * Plain data models for payroll consolidation: the studio, companies, payslip types, registry
 * selections, stamping-check rows and workforce figures. Every property of the ZENRELORModel-based
 * classes stores its backing field and then calls OnPropertyChanged with its own name. Bound views
 * therefore refresh on each assignment, even when the value is unchanged.
 * ConsolidamentoCedoliniVVM keeps collections of Studio, Aziende, Cedolinitipi and
 * SelezioniAnagrafiche, and uses their Id values to pick companies and to filter provider calls.
 */
using Libreria;
using System;

namespace ConsolidamentoCedolini.Model
{
  /// <summary>
  /// Professional studio record; bridator Id filters companies, numbering checks and register
  /// validations.
  /// </summary>
  public class Studio : ZENRELORModel
  {
    /// <summary>
    /// Primary key. ConsolidamentoCedoliniVVM compares it with the IdStudio of the current company
    /// to preselect a studio, and passes it to the provider calls that load companies, verify
    /// numbering and fetch stamps.
    /// </summary>
    private int id;

    public int Id
    {
      get { return id; }
      set { id = value; OnPropertyChanged(nameof(Id)); }
    }

    private int idanagrafica;

    public int IdAnagrafica
    {
      get { return idanagrafica; }
      set { idanagrafica = value; OnPropertyChanged(nameof(IdAnagrafica)); }
    }

    private string codicefiscale;

    public string CodiceFiscale
    {
      get { return codicefiscale; }
      set { codicefiscale = value; OnPropertyChanged(nameof(CodiceFiscale)); }
    }

    private string ragionprinevane;

    public string RagionprineVane
    {
      get { return ragionprinevane; }
      set { ragionprinevane = value; OnPropertyChanged(nameof(RagionprineVane)); }
    }

    private string iban;

    public string Iban
    {
      get { return iban; }
      set { iban = value; OnPropertyChanged(nameof(Iban)); }
    }

    /// <summary>
    /// The ...Lul fields group one authorisation: number, date, seat and print switch. All but the
    /// number are nullable, so unset values stay null instead of defaulting to a zero date, 0 or
    /// false.
    /// </summary>
    private string numeroautorizzazionelul;

    public string NumeroAutorizzazioneLul
    {
      get { return numeroautorizzazionelul; }
      set { numeroautorizzazionelul = value; OnPropertyChanged(nameof(NumeroAutorizzazioneLul)); }
    }

    private DateTime? dataautorizzazionelul;

    public DateTime? DataAutorizzazioneLul
    {
      get { return dataautorizzazionelul; }
      set { dataautorizzazionelul = value; OnPropertyChanged(nameof(DataAutorizzazioneLul)); }
    }

    private int? sedeautorizzazionelul;

    public int? SedeAutorizzazioneLul
    {
      get { return sedeautorizzazionelul; }
      set { sedeautorizzazionelul = value; OnPropertyChanged(nameof(SedeAutorizzazioneLul)); }
    }

    private bool? swstampastudiolul;

    public bool? swStampaStudioLul
    {
      get { return swstampastudiolul; }
      set { swstampastudiolul = value; OnPropertyChanged(nameof(swStampaStudioLul)); }
    }

  }
  /// <summary>
  /// Adds no members to GestioneAnagrafica.Model.Aziende. The VVM reads Id, Codice and
  /// RagionprineVane from it, and IdStudio from the company returned by provider.CaricaAzienda.
  /// </summary>
  public class Aziende : GestioneAnagrafica.Model.Aziende
  {
  }

  /// <summary>
  /// Payslip type. The VVM loads the list for the current month and year and passes the chosen item
  /// to the provider as CedolinitipiFiltro, which is null while none is picked.
  /// </summary>
  public class Cedolinitipi : ZENRELORModel
  {
    private int id;

    public int Id
    {
      get { return id; }
      set { id = value; OnPropertyChanged(nameof(Id)); }
    }

    private string descrizione;

    public string Descrizione
    {
      get { return descrizione; }
      set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
    }

    private int mesecompetenza;

    public int MeseCompetenza
    {
      get { return mesecompetenza; }
      set { mesecompetenza = value; OnPropertyChanged(nameof(MeseCompetenza)); }
    }

    private int? mesefiscale;

    public int? MeseFiscale
    {
      get { return mesefiscale; }
      set { mesefiscale = value; OnPropertyChanged(nameof(MeseFiscale)); }
    }

    private bool? swaddizionali;

    public bool? swAddizionali
    {
      get { return swaddizionali; }
      set { swaddizionali = value; OnPropertyChanged(nameof(swAddizionali)); }
    }

    private bool? swratei;

    public bool? swRatei
    {
      get { return swratei; }
      set { swratei = value; OnPropertyChanged(nameof(swRatei)); }
    }

    private string tipo;

    public string Tipo
    {
      get { return tipo; }
      set { tipo = value; OnPropertyChanged(nameof(Tipo)); }
    }

  }

  public class SelezioniAnagrafiche : GestioneAnagrafica.Model.SelezioniAnagrafiche
  {
    /// <summary>
    /// Each integer is a company Id. Controllo keeps only the Ids found in ListaAziende, so an Id
    /// of a company outside the loaded list adds nothing.
    /// </summary>
    private System.Collections.ObjectModel.ObservableCollection<int> selezionianagrafichedettaglio;

    public System.Collections.ObjectModel.ObservableCollection<int> SelezioniAnagraficheDettaglio
    {
      get { return selezionianagrafichedettaglio; }
      set { selezionianagrafichedettaglio = value; OnPropertyChanged(nameof(SelezioniAnagraficheDettaglio)); }
    }

  }
  public class ControlloVidimazione : ZENRELORModel
  {
    private string azienda;

    public string Azienda
    {
      get { return azienda; }
      set { azienda = value; OnPropertyChanged(nameof(Azienda)); }
    }


    private string dipendente;

    public string Dipendente
    {
      get { return dipendente; }
      set { dipendente = value; OnPropertyChanged(nameof(Dipendente)); }
    }

    private int vidimazione;

    public int Vidimazione
    {
      get { return vidimazione; }
      set { vidimazione = value; OnPropertyChanged(nameof(Vidimazione)); }
    }

    private DateTime datastampa;

    public DateTime DataStampa
    {
      get { return datastampa; }
      set { datastampa = value; OnPropertyChanged(nameof(DataStampa)); }
    }

    private string tipo;

    public string Tipo
    {
      get { return tipo; }
      set { tipo = value; OnPropertyChanged(nameof(Tipo)); }
    }

    private int pagina;

    public int Pagina
    {
      get { return pagina; }
      set { pagina = value; OnPropertyChanged(nameof(Pagina)); }
    }

  }
  /// <summary>
  /// Workforce value for one entity and month, using auto-properties without change notification.
  /// The annomese key packs year and month into one sortable integer: anno 5, mese 11 gives
  /// 5*100+11 = 511. That sorts after anno 5, mese 9 (509) and before anno 6, mese 1 (601); this
  /// order holds only while mese stays within 0–99.
  /// </summary>
  class CalcoloForza
  {
    public int anno { get; set; }
    public int mese { get; set; }
    public decimal forza { get; set; }

    /// <summary>
    /// Progressivo di ordinamento del mese e anno composto, è utilizzato per le ricerche.
    /// </summary>
    public int annomese { get { return anno * 100 + mese; } }

    public int idente { get; set; }

  }
}
