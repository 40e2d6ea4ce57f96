/*
 * Stores a start date, an optional end date, and groups of properties named for contract, hours,
 * seniority steps, Collaboratori, Agricoli, Edile and Apprendistato. Nothing is computed or
 * validated here. Each setter assigns its backing field and then calls the inherited
 * OnPropertyChanged with the property name written as a string literal. Attributes from Libreria
 * such as LunghezzaMax, CifreIntere, CifreDecimali and ToUpper are attached to many properties,
 * but the setters neither trim, round nor change case, so any such rule depends on code that reads
 * those attributes. Related values, such as weekday and weekly hours or monthly and planned days,
 * sit in separate properties that this class does not keep in step.
 */
using System;
using Libreria;

namespace CalcoliMensili.Model
{
  /// <summary>
  /// One row of the changing terms of an employment relationship. Every property setter raises
  /// change notification with bridator own name, so WPF bindings refresh when any term is edited.
  /// </summary>
  public class Rapportilavorovarianti : ZENRELORModel
  {
  /// <summary>
  /// A public field rather than a property, initialised to true. It has no OnPropertyChanged call,
  /// so writing to it sends no notification, and WPF data binding, which works on properties,
  /// cannot use it as a path.
  /// </summary>
  public bool swRiduzioneApprendista = true;
  #region int Id
  private int id;

  /// <summary>
  /// Plain int with default 0. Unlike the incentive model, this class has no IDataErrorInfo check,
  /// so a zero Id or IdRapportoLavoro is stored and never reported here.
  /// </summary>
  public int Id
  {
    get
    {
      return this.id;
    }
    set
    {
      // The field is assigned before OnPropertyChanged runs, so anything it triggers that reads Id
      // back gets the new value. Every setter in the class keeps this order.
      this.id = value;
      // The name is a plain string literal, so renaming the property without editing this string
      // makes the two differ, and the compiler will not catch it.
      OnPropertyChanged("Id");
    }
  }
  #endregion

  #region int IdRapportoLavoro
  private int idrapportolavoro;

  public int IdRapportoLavoro
  {
    get
    {
      return this.idrapportolavoro;
    }
    set
    {
      this.idrapportolavoro = value;
      OnPropertyChanged("IdRapportoLavoro");
    }
  }
  #endregion

  #region int IdAziendeAttivita
  private int idaziendeattivita;

  public int IdAziendeAttivita
  {
    get
    {
      return this.idaziendeattivita;
    }
    set
    {
      this.idaziendeattivita = value;
      OnPropertyChanged("IdAziendeAttivita");
    }
  }
  #endregion

  #region DateTime Decorrenza
  private DateTime decorrenza;

  /// <summary>
  /// Non-nullable, so an unset start date is DateTime.MinValue rather than null. DataFine below is
  /// nullable, and null there means no end date. Code comparing the two must handle these different
  /// defaults.
  /// </summary>
  public DateTime Decorrenza
  {
    get
    {
      return this.decorrenza;
    }
    set
    {
      this.decorrenza = value;
      OnPropertyChanged("Decorrenza");
    }
  }
  #endregion

  #region Nullable<DateTime> DataFine
  private System.Nullable<DateTime> datafine;

  public System.Nullable<DateTime> DataFine
  {
    get
    {
      return this.datafine;
    }
    set
    {
      this.datafine = value;
      OnPropertyChanged("DataFine");
    }
  }
  #endregion

  #region int IdContratto
  private int idcontratto;

  /// <summary>
  /// IdContratto and IdQualifica are plain ints whose unset value is 0. IdLivello and most later
  /// ids are nullable, so for them null and 0 are distinct stored values.
  /// </summary>
  public int IdContratto
  {
    get
    {
      return this.idcontratto;
    }
    set
    {
      this.idcontratto = value;
      OnPropertyChanged("IdContratto");
    }
  }
  #endregion

  #region int IdQualifica
  private int idqualifica;

  public int IdQualifica
  {
    get
    {
      return this.idqualifica;
    }
    set
    {
      this.idqualifica = value;
      OnPropertyChanged("IdQualifica");
    }
  }
  #endregion

  #region Nullable<int> IdLivello
  private System.Nullable<int> idlivello;

  public System.Nullable<int> IdLivello
  {
    get
    {
      return this.idlivello;
    }
    set
    {
      this.idlivello = value;
      OnPropertyChanged("IdLivello");
    }
  }
  #endregion

  #region String CodiceEnte
  private string codiceente;

  /// <summary>
  /// The setter accepts null or a string of any length. The 11 in LunghezzaMax only takes effect
  /// through code that reads the attribute.
  /// </summary>
  [LunghezzaMax(11)]
  public string CodiceEnte
  {
    get
    {
      return this.codiceente;
    }
    set
    {
      this.codiceente = value;
      OnPropertyChanged("CodiceEnte");
    }
  }
  #endregion

  #region Nullable<int> IdPosizioneInail
  private System.Nullable<int> idposizioneinail;

  public System.Nullable<int> IdPosizioneInail
  {
    get
    {
      return this.idposizioneinail;
    }
    set
    {
      this.idposizioneinail = value;
      OnPropertyChanged("IdPosizioneInail");
    }
  }
  #endregion

  #region String Mansioni
  private string mansioni;

  /// <summary>
  /// LunghezzaMax(20) is declared, but the setter stores longer text unchanged, as with every other
  /// length attribute in the class.
  /// </summary>
  [LunghezzaMax(20)]
  public string Mansioni
  {
    get
    {
      return this.mansioni;
    }
    set
    {
      this.mansioni = value;
      OnPropertyChanged("Mansioni");
    }
  }
  #endregion

  #region Nullable<int> IdCentroCosto
  private System.Nullable<int> idcentrocosto;

  public System.Nullable<int> IdCentroCosto
  {
    get
    {
      return this.idcentrocosto;
    }
    set
    {
      this.idcentrocosto = value;
      OnPropertyChanged("IdCentroCosto");
    }
  }
  #endregion

  #region Nullable<decimal> OrePartTime
  private System.Nullable<decimal> oreparttime;

  /// <summary>
  /// OrePartTime and OreSettimanali carry the same 2 and 2 attribute pair as the weekday hours.
  /// OreSettimanaliContratto below carries none, so any rule read from those attributes does not
  /// reach it.
  /// </summary>
  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OrePartTime
  {
    get
    {
      return this.oreparttime;
    }
    set
    {
      this.oreparttime = value;
      OnPropertyChanged("OrePartTime");
    }
  }
  #endregion

  #region Nullable<short> OreContrattuali
  private System.Nullable<short> orecontrattuali;

  /// <summary>
  /// Nullable&lt;short&gt;: a literal above 32767 does not compile without a cast. Unlike the
  /// neighbouring hour properties, it is a whole number with no attributes.
  /// </summary>
  public System.Nullable<short> OreContrattuali
  {
    get
    {
      return this.orecontrattuali;
    }
    set
    {
      this.orecontrattuali = value;
      OnPropertyChanged("OreContrattuali");
    }
  }
  #endregion

  #region Nullable<decimal> OreSettimanali
  private System.Nullable<decimal> oresettimanali;

  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OreSettimanali
  {
    get
    {
      return this.oresettimanali;
    }
    set
    {
      this.oresettimanali = value;
      OnPropertyChanged("OreSettimanali");
    }
  }
  #endregion

  #region Nullable<decimal> OreSettimanaliContratto
  private System.Nullable<decimal> oresettimanalicontratto;

  public System.Nullable<decimal> OreSettimanaliContratto
  {
    get
    {
      return this.oresettimanalicontratto;
    }
    set
    {
      this.oresettimanalicontratto = value;
      OnPropertyChanged("OreSettimanaliContratto");
    }
  }
  #endregion

  #region Nullable<int> RateoAggiuntivo
  private System.Nullable<int> rateoaggiuntivo;

  public System.Nullable<int> RateoAggiuntivo
  {
    get
    {
      return this.rateoaggiuntivo;
    }
    set
    {
      this.rateoaggiuntivo = value;
      OnPropertyChanged("RateoAggiuntivo");
    }
  }
  #endregion

  #region Nullable<int> IdIntegrazione
  private System.Nullable<int> idintegrazione;

  /// <summary>
  /// IdIntegrazione and IdStrutturaVoci are nullable ids stored as given. Nothing here looks them
  /// up, so a value that matches no row is kept.
  /// </summary>
  public System.Nullable<int> IdIntegrazione
  {
    get
    {
      return this.idintegrazione;
    }
    set
    {
      this.idintegrazione = value;
      OnPropertyChanged("IdIntegrazione");
    }
  }
  #endregion

  #region Nullable<int> IdStrutturaVoci
  private System.Nullable<int> idstrutturavoci;

  public System.Nullable<int> IdStrutturaVoci
  {
    get
    {
      return this.idstrutturavoci;
    }
    set
    {
      this.idstrutturavoci = value;
      OnPropertyChanged("IdStrutturaVoci");
    }
  }
  #endregion

  #region Nullable<int> IdApprendistato
  private System.Nullable<int> idapprendistato;

  public System.Nullable<int> IdApprendistato
  {
    get
    {
      return this.idapprendistato;
    }
    set
    {
      this.idapprendistato = value;
      OnPropertyChanged("IdApprendistato");
    }
  }
  #endregion

  #region Nullable<short> MesiApprendistatoPrecedenti
  private System.Nullable<short> mesiapprendistatoprecedenti;

  /// <summary>
  /// Nullable&lt;short&gt;, so values lie between -32768 and 32767. No attribute here rules out
  /// negative numbers.
  /// </summary>
  public System.Nullable<short> MesiApprendistatoPrecedenti
  {
    get
    {
      return this.mesiapprendistatoprecedenti;
    }
    set
    {
      this.mesiapprendistatoprecedenti = value;
      OnPropertyChanged("MesiApprendistatoPrecedenti");
    }
  }
  #endregion

  #region String TipoRetribuzione
  private string tiporetribuzione;

  /// <summary>
  /// The LunghezzaMax value 1 recurs on TipoOrarioSettimanale, TipoParttimeUniemens,
  /// VerbaleUnimare, CategoriaIscrizioneUnimare and others below. None of these setters check the
  /// length themselves.
  /// </summary>
  [LunghezzaMax(1)]
  public string TipoRetribuzione
  {
    get
    {
      return this.tiporetribuzione;
    }
    set
    {
      this.tiporetribuzione = value;
      OnPropertyChanged("TipoRetribuzione");
    }
  }
  #endregion


  #region String QualificaUnilav
  /// <summary>
  /// The Unilav and Unimare strings and the work-place fields are independent. Each setter calls
  /// OnPropertyChanged only for its own name, so any agreement among them has to be kept by the
  /// caller.
  /// </summary>
  private string qualificaunilav;

  [LunghezzaMax(10)]
  public string QualificaUnilav
  {
    get
    {
      return this.qualificaunilav;
    }
    set
    {
      this.qualificaunilav = value;
      OnPropertyChanged("QualificaUnilav");
    }
  }
  #endregion


  #region String TipologiaUnilav
  private string tipologiaunilav;

  [LunghezzaMax(7)]
  public string TipologiaUnilav
  {
    get
    {
      return this.tipologiaunilav;
    }
    set
    {
      this.tipologiaunilav = value;
      OnPropertyChanged("TipologiaUnilav");
    }
  }
  #endregion


  #region String CodiceLuogoLavoro
  private string codiceluogolavoro;

  [LunghezzaMax(4)]
  public string CodiceLuogoLavoro
  {
    get
    {
      return this.codiceluogolavoro;
    }
    set
    {
      this.codiceluogolavoro = value;
      OnPropertyChanged("CodiceLuogoLavoro");
    }
  }
  #endregion

  #region String IndirizzoLavoro
  private string indirizzolavoro;

  /// <summary>
  /// LunghezzaMax(35) is the largest length declared in this class. Like the others, it is not
  /// checked by the setter.
  /// </summary>
  [LunghezzaMax(35)]
  public string IndirizzoLavoro
  {
    get
    {
      return this.indirizzolavoro;
    }
    set
    {
      this.indirizzolavoro = value;
      OnPropertyChanged("IndirizzoLavoro");
    }
  }
  #endregion


  #region String CategoriaIscrizioneUnimare
  private string categoriaiscrizioneunimare;

  [LunghezzaMax(1)]
  public string CategoriaIscrizioneUnimare
  {
    get
    {
      return this.categoriaiscrizioneunimare;
    }
    set
    {
      this.categoriaiscrizioneunimare = value;
      OnPropertyChanged("CategoriaIscrizioneUnimare");
    }
  }
  #endregion


  #region String StipulaUnimare
  private string stipulaunimare;

  [LunghezzaMax(3)]
  public string StipulaUnimare
  {
    get
    {
      return this.stipulaunimare;
    }
    set
    {
      this.stipulaunimare = value;
      OnPropertyChanged("StipulaUnimare");
    }
  }
  #endregion


  #region String VerbaleUnimare
  private string verbaleunimare;

  [LunghezzaMax(1)]
  public string VerbaleUnimare
  {
    get
    {
      return this.verbaleunimare;
    }
    set
    {
      this.verbaleunimare = value;
      OnPropertyChanged("VerbaleUnimare");
    }
  }
  #endregion


  #region String LuogoIscrizioneUnimare
  private string luogoiscrizioneunimare;

  [LunghezzaMax(3)]
  public string LuogoIscrizioneUnimare
  {
    get
    {
      return this.luogoiscrizioneunimare;
    }
    set
    {
      this.luogoiscrizioneunimare = value;
      OnPropertyChanged("LuogoIscrizioneUnimare");
    }
  }
  #endregion

  #region String TipoOrarioSettimanale
  private string tipoorariosettimanale;

  [LunghezzaMax(1)]
  public string TipoOrarioSettimanale
  {
    get
    {
      return this.tipoorariosettimanale;
    }
    set
    {
      this.tipoorariosettimanale = value;
      OnPropertyChanged("TipoOrarioSettimanale");
    }
  }
  #endregion

  #region Nullable<int> GiornoRiposo
  private System.Nullable<int> giornoriposo;

  /// <summary>
  /// Nullable int with no range attribute. The class defines no mapping from number to weekday, so
  /// the setter stores any int or null.
  /// </summary>
  public System.Nullable<int> GiornoRiposo
  {
    get
    {
      return this.giornoriposo;
    }
    set
    {
      this.giornoriposo = value;
      OnPropertyChanged("GiornoRiposo");
    }
  }
  #endregion

  #region Nullable<bool> swFestivitaLavorative
  private System.Nullable<bool> swfestivitalavorative;

  /// <summary>
  /// Nullable&lt;bool&gt; has three states: null, false and true, so code reading it as a flag must
  /// decide what null means. The literal keeps the lowercase sw prefix, and binding paths must use
  /// the same casing.
  /// </summary>
  public System.Nullable<bool> swFestivitaLavorative
  {
    get
    {
      return this.swfestivitalavorative;
    }
    set
    {
      this.swfestivitalavorative = value;
      OnPropertyChanged("swFestivitaLavorative");
    }
  }
  #endregion

  #region Nullable<decimal> OreLunedi
  private System.Nullable<decimal> orelunedi;

  /// <summary>
  /// There is one property per weekday, from OreLunedi to OreDomenica, each with the same 2 and 2
  /// attribute pair. No total is derived: setting OreLunedi calls OnPropertyChanged only for
  /// "OreLunedi". For example, seven days of 8.00 leave OreSettimanali at its old value, not 56.00,
  /// unless a caller sets it.
  /// </summary>
  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OreLunedi
  {
    get
    {
      return this.orelunedi;
    }
    set
    {
      this.orelunedi = value;
      OnPropertyChanged("OreLunedi");
    }
  }
  #endregion

  #region Nullable<decimal> OreMartedi
  private System.Nullable<decimal> oremartedi;

  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OreMartedi
  {
    get
    {
      return this.oremartedi;
    }
    set
    {
      this.oremartedi = value;
      OnPropertyChanged("OreMartedi");
    }
  }
  #endregion

  #region Nullable<decimal> OreMercoledi
  private System.Nullable<decimal> oremercoledi;

  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OreMercoledi
  {
    get
    {
      return this.oremercoledi;
    }
    set
    {
      this.oremercoledi = value;
      OnPropertyChanged("OreMercoledi");
    }
  }
  #endregion

  #region Nullable<decimal> OreGiovedi
  private System.Nullable<decimal> oregiovedi;

  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OreGiovedi
  {
    get
    {
      return this.oregiovedi;
    }
    set
    {
      this.oregiovedi = value;
      OnPropertyChanged("OreGiovedi");
    }
  }
  #endregion

  #region Nullable<decimal> OreVenerdi
  private System.Nullable<decimal> orevenerdi;

  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OreVenerdi
  {
    get
    {
      return this.orevenerdi;
    }
    set
    {
      this.orevenerdi = value;
      OnPropertyChanged("OreVenerdi");
    }
  }
  #endregion

  #region Nullable<decimal> OreSabato
  private System.Nullable<decimal> oresabato;

  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OreSabato
  {
    get
    {
      return this.oresabato;
    }
    set
    {
      this.oresabato = value;
      OnPropertyChanged("OreSabato");
    }
  }
  #endregion


  #region Nullable<decimal> OreDomenica
  private System.Nullable<decimal> oredomenica;

  /// <summary>
  /// Last of the weekday set. It is stored and notified exactly like the other six, with no special
  /// handling for a rest day.
  /// </summary>
  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> OreDomenica
  {
    get
    {
      return this.oredomenica;
    }
    set
    {
      this.oredomenica = value;
      OnPropertyChanged("OreDomenica");
    }
  }
  #endregion

  #region Nullable<DateTime> DecorrenzaScatti
  private System.Nullable<DateTime> decorrenzascatti;

  /// <summary>
  /// DecorrenzaScatti, DataProssimoScatto and NumeroScattiMaturati are stored independently and may
  /// each be null. Changing the start date recomputes neither the next date nor the count.
  /// </summary>
  public System.Nullable<DateTime> DecorrenzaScatti
  {
    get
    {
      return this.decorrenzascatti;
    }
    set
    {
      this.decorrenzascatti = value;
      OnPropertyChanged("DecorrenzaScatti");
    }
  }
  #endregion


  #region Nullable<DateTime> DataProssimoScatto
  private System.Nullable<DateTime> dataprossimoscatto;

  public System.Nullable<DateTime> DataProssimoScatto
  {
    get
    {
      return this.dataprossimoscatto;
    }
    set
    {
      this.dataprossimoscatto = value;
      OnPropertyChanged("DataProssimoScatto");
    }
  }
  #endregion

  #region Nullable<int> NumeroScattiMaturati
  private System.Nullable<int> numeroscattimaturati;

  public System.Nullable<int> NumeroScattiMaturati
  {
    get
    {
      return this.numeroscattimaturati;
    }
    set
    {
      this.numeroscattimaturati = value;
      OnPropertyChanged("NumeroScattiMaturati");
    }
  }
  #endregion

  #region String TipoParttimeUniemens
  private string tipoparttimeuniemens;

  [LunghezzaMax(1)]
  public string TipoParttimeUniemens
  {
    get
    {
      return this.tipoparttimeuniemens;
    }
    set
    {
      this.tipoparttimeuniemens = value;
      OnPropertyChanged("TipoParttimeUniemens");
    }
  }
  #endregion

  #region Nullable<decimal> CompensoAnnualeCollaboratori
  private System.Nullable<decimal> compensoannualecollaboratori;

  /// <summary>
  /// CompensoAnnualeCollaboratori carries 6 and 2, while RateoCompensoCollaboratori carries 5 and
  /// 2. Neither setter derives the other, so changing the yearly figure leaves
  /// RateoCompensoCollaboratori as it was.
  /// </summary>
  [CifreIntere(6)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> CompensoAnnualeCollaboratori
  {
    get
    {
      return this.compensoannualecollaboratori;
    }
    set
    {
      this.compensoannualecollaboratori = value;
      OnPropertyChanged("CompensoAnnualeCollaboratori");
    }
  }
  #endregion

  #region Nullable<decimal> RateoCompensoCollaboratori
  private System.Nullable<decimal> rateocompensocollaboratori;

  [CifreIntere(5)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> RateoCompensoCollaboratori
  {
    get
    {
      return this.rateocompensocollaboratori;
    }
    set
    {
      this.rateocompensocollaboratori = value;
      OnPropertyChanged("RateoCompensoCollaboratori");
    }
  }
  #endregion

  #region String TipoCompensoCollaboratori
  private string tipocompensocollaboratori;

  /// <summary>
  /// TipoCompensoCollaboratori and TipoMinimaleCollaboratori each declare LunghezzaMax(1) and are
  /// stored independently of the amounts above them.
  /// </summary>
  [LunghezzaMax(1)]
  public string TipoCompensoCollaboratori
  {
    get
    {
      return this.tipocompensocollaboratori;
    }
    set
    {
      this.tipocompensocollaboratori = value;
      OnPropertyChanged("TipoCompensoCollaboratori");
    }
  }
  #endregion

  #region String TipoMinimaleCollaboratori
  private string tipominimalecollaboratori;

  [LunghezzaMax(1)]
  public string TipoMinimaleCollaboratori
  {
    get
    {
      return this.tipominimalecollaboratori;
    }
    set
    {
      this.tipominimalecollaboratori = value;
      OnPropertyChanged("TipoMinimaleCollaboratori");
    }
  }
  #endregion

  #region Nullable<int> MeseInizioCompensoCollaboratori
  private System.Nullable<int> meseiniziocompensocollaboratori;

  /// <summary>
  /// No range is declared, so the setter accepts any int or null.
  /// </summary>
  public System.Nullable<int> MeseInizioCompensoCollaboratori
  {
    get
    {
      return this.meseiniziocompensocollaboratori;
    }
    set
    {
      this.meseiniziocompensocollaboratori = value;
      OnPropertyChanged("MeseInizioCompensoCollaboratori");
    }
  }
  #endregion

  #region String TipoRapportoCollaboratoriUniemens
  private string tiporapportocollaboratoriuniemens;

  /// <summary>
  /// LunghezzaMax(2) is shared with TipoAttivitaCollaboratoriUniemens.
  /// CodCalamitaCollaboratoriUniemens at the end of the class declares no limit.
  /// </summary>
  [LunghezzaMax(2)]
  public string TipoRapportoCollaboratoriUniemens
  {
    get
    {
      return this.tiporapportocollaboratoriuniemens;
    }
    set
    {
      this.tiporapportocollaboratoriuniemens = value;
      OnPropertyChanged("TipoRapportoCollaboratoriUniemens");
    }
  }
  #endregion

  #region String TipoAttivitaCollaboratoriUniemens
  private string tipoattivitacollaboratoriuniemens;

  [LunghezzaMax(2)]
  public string TipoAttivitaCollaboratoriUniemens
  {
    get
    {
      return this.tipoattivitacollaboratoriuniemens;
    }
    set
    {
      this.tipoattivitacollaboratoriuniemens = value;
      OnPropertyChanged("TipoAttivitaCollaboratoriUniemens");
    }
  }
  #endregion

  #region String AltraAssicurazioneCollaboratori
  private string altraassicurazionecollaboratori;

  [LunghezzaMax(3)]
  public string AltraAssicurazioneCollaboratori
  {
    get
    {
      return this.altraassicurazionecollaboratori;
    }
    set
    {
      this.altraassicurazionecollaboratori = value;
      OnPropertyChanged("AltraAssicurazioneCollaboratori");
    }
  }
  #endregion

  #region String TipologiaLavoroAgricoli
  private string tipologialavoroagricoli;

  /// <summary>
  /// The only property with ToUpper(true). The setter stores the string with its case unchanged, so
  /// upper-casing can only come from code reading the attribute, and a value set directly in code
  /// keeps its lower-case letters.
  /// </summary>
  [LunghezzaMax(34)]
  [ToUpper(true)]
  public string TipologiaLavoroAgricoli
  {
    get
    {
      return this.tipologialavoroagricoli;
    }
    set
    {
      this.tipologialavoroagricoli = value;
      OnPropertyChanged("TipologiaLavoroAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornatePrevisteAgricoli
  private System.Nullable<int> giornateprevisteagricoli;

  /// <summary>
  /// The twelve monthly properties that follow, GiornateGennaioAgricoli to
  /// GiornateDicembreAgricoli, are each stored separately and never summed against this value.
  /// Twelve months of 20 make 240, yet this property can still hold any other number or null.
  /// </summary>
  public System.Nullable<int> GiornatePrevisteAgricoli
  {
    get
    {
      return this.giornateprevisteagricoli;
    }
    set
    {
      this.giornateprevisteagricoli = value;
      OnPropertyChanged("GiornatePrevisteAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateGennaioAgricoli
  private System.Nullable<int> giornategennaioagricoli;

  public System.Nullable<int> GiornateGennaioAgricoli
  {
    get
    {
      return this.giornategennaioagricoli;
    }
    set
    {
      this.giornategennaioagricoli = value;
      OnPropertyChanged("GiornateGennaioAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateFebbraioAgricoli
  private System.Nullable<int> giornatefebbraioagricoli;

  public System.Nullable<int> GiornateFebbraioAgricoli
  {
    get
    {
      return this.giornatefebbraioagricoli;
    }
    set
    {
      this.giornatefebbraioagricoli = value;
      OnPropertyChanged("GiornateFebbraioAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateMarzoAgricoli
  private System.Nullable<int> giornatemarzoagricoli;

  public System.Nullable<int> GiornateMarzoAgricoli
  {
    get
    {
      return this.giornatemarzoagricoli;
    }
    set
    {
      this.giornatemarzoagricoli = value;
      OnPropertyChanged("GiornateMarzoAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateAprileAgricoli
  private System.Nullable<int> giornateaprileagricoli;

  public System.Nullable<int> GiornateAprileAgricoli
  {
    get
    {
      return this.giornateaprileagricoli;
    }
    set
    {
      this.giornateaprileagricoli = value;
      OnPropertyChanged("GiornateAprileAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateMaggioAgricoli
  private System.Nullable<int> giornatemaggioagricoli;

  public System.Nullable<int> GiornateMaggioAgricoli
  {
    get
    {
      return this.giornatemaggioagricoli;
    }
    set
    {
      this.giornatemaggioagricoli = value;
      OnPropertyChanged("GiornateMaggioAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateGiugnoAgricoli
  private System.Nullable<int> giornategiugnoagricoli;

  public System.Nullable<int> GiornateGiugnoAgricoli
  {
    get
    {
      return this.giornategiugnoagricoli;
    }
    set
    {
      this.giornategiugnoagricoli = value;
      OnPropertyChanged("GiornateGiugnoAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateLuglioAgricoli
  private System.Nullable<int> giornateluglioagricoli;

  public System.Nullable<int> GiornateLuglioAgricoli
  {
    get
    {
      return this.giornateluglioagricoli;
    }
    set
    {
      this.giornateluglioagricoli = value;
      OnPropertyChanged("GiornateLuglioAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateAgostoAgricoli
  private System.Nullable<int> giornateagostoagricoli;

  public System.Nullable<int> GiornateAgostoAgricoli
  {
    get
    {
      return this.giornateagostoagricoli;
    }
    set
    {
      this.giornateagostoagricoli = value;
      OnPropertyChanged("GiornateAgostoAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateSettembreAgricoli
  private System.Nullable<int> giornatesettembreagricoli;

  public System.Nullable<int> GiornateSettembreAgricoli
  {
    get
    {
      return this.giornatesettembreagricoli;
    }
    set
    {
      this.giornatesettembreagricoli = value;
      OnPropertyChanged("GiornateSettembreAgricoli");
    }
  }
  #endregion

  #region Nullable<int> GiornateOttobreAgricoli
  private System.Nullable<int> giornateottobreagricoli;

  public System.Nullable<int> GiornateOttobreAgricoli
  {
    get
    {
      return this.giornateottobreagricoli;
    }
    set
    {
      this.giornateottobreagricoli = value;
      OnPropertyChanged("GiornateOttobreAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateNovembreAgricoli
  private System.Nullable<int> giornatenovembreagricoli;

  public System.Nullable<int> GiornateNovembreAgricoli
  {
    get
    {
      return this.giornatenovembreagricoli;
    }
    set
    {
      this.giornatenovembreagricoli = value;
      OnPropertyChanged("GiornateNovembreAgricoli");
    }
  }
  #endregion


  #region Nullable<int> GiornateDicembreAgricoli
  private System.Nullable<int> giornatedicembreagricoli;

  public System.Nullable<int> GiornateDicembreAgricoli
  {
    get
    {
      return this.giornatedicembreagricoli;
    }
    set
    {
      this.giornatedicembreagricoli = value;
      OnPropertyChanged("GiornateDicembreAgricoli");
    }
  }
  #endregion


  #region String TipoContrattoAgricoli
  private string tipocontrattoagricoli;

  /// <summary>
  /// TipoContrattoAgricoli declares LunghezzaMax(3), as do StipulaUnimare, LuogoIscrizioneUnimare
  /// and AltraAssicurazioneCollaboratori. A longer string still reaches the field unchanged.
  /// </summary>
  [LunghezzaMax(3)]
  public string TipoContrattoAgricoli
  {
    get
    {
      return this.tipocontrattoagricoli;
    }
    set
    {
      this.tipocontrattoagricoli = value;
      OnPropertyChanged("TipoContrattoAgricoli");
    }
  }
  #endregion

  #region Nullable<byte> CategoriaContrattualeAgricoli
  private System.Nullable<byte> categoriacontrattualeagricoli;

  /// <summary>
  /// Nullable&lt;byte&gt;, so the type alone limits values to 0 through 255. CifreIntere(2) here
  /// and CifreIntere(1) on AreaAgricoli only declare a further limit for code that reads them.
  /// </summary>
  [CifreIntere(2)]
  public System.Nullable<byte> CategoriaContrattualeAgricoli
  {
    get
    {
      return this.categoriacontrattualeagricoli;
    }
    set
    {
      this.categoriacontrattualeagricoli = value;
      OnPropertyChanged("CategoriaContrattualeAgricoli");
    }
  }
  #endregion

  #region Nullable<byte> AreaAgricoli
  private System.Nullable<byte> areaagricoli;

  [CifreIntere(1)]
  public System.Nullable<byte> AreaAgricoli
  {
    get
    {
      return this.areaagricoli;
    }
    set
    {
      this.areaagricoli = value;
      OnPropertyChanged("AreaAgricoli");
    }
  }
  #endregion

  #region String LivelloAgricoli
  private string livelloagricoli;

  /// <summary>
  /// A string with LunghezzaMax(2), kept apart from the nullable IdLivello above; nothing compares
  /// or copies the two.
  /// </summary>
  [LunghezzaMax(2)]
  public string LivelloAgricoli
  {
    get
    {
      return this.livelloagricoli;
    }
    set
    {
      this.livelloagricoli = value;
      OnPropertyChanged("LivelloAgricoli");
    }
  }
  #endregion

  #region String MansioneEdile
  private string mansioneedile;

  /// <summary>
  /// MansioneEdile and QualificaEdile both declare LunghezzaMax(2) and are independent of
  /// IdQualifica and QualificaUnilav. No setter copies one into another.
  /// </summary>
  [LunghezzaMax(2)]
  public string MansioneEdile
  {
    get
    {
      return this.mansioneedile;
    }
    set
    {
      this.mansioneedile = value;
      OnPropertyChanged("MansioneEdile");
    }
  }
  #endregion

  #region String QualificaEdile
  private string qualificaedile;

  [LunghezzaMax(2)]
  public string QualificaEdile
  {
    get
    {
      return this.qualificaedile;
    }
    set
    {
      this.qualificaedile = value;
      OnPropertyChanged("QualificaEdile");
    }
  }
  #endregion

  #region Nullable<int> IdContrattiFerie
  private System.Nullable<int> idcontrattiferie;

  /// <summary>
  /// A nullable id kept separate from IdContratto; the class keeps no link between the two.
  /// </summary>
  public System.Nullable<int> IdContrattiFerie
  {
    get
    {
      return this.idcontrattiferie;
    }
    set
    {
      this.idcontrattiferie = value;
      OnPropertyChanged("IdContrattiFerie");
    }
  }
  #endregion


  #region Nullable<bool> swEsenzioneCuafDomestici
  private System.Nullable<bool> swesenzionecuafdomestici;

  /// <summary>
  /// Another three-state Nullable&lt;bool&gt;. Like swFestivitaLavorative and swFondoMinatori, its
  /// literal keeps the lowercase sw prefix.
  /// </summary>
  public System.Nullable<bool> swEsenzioneCuafDomestici
  {
    get
    {
      return this.swesenzionecuafdomestici;
    }
    set
    {
      this.swesenzionecuafdomestici = value;
      OnPropertyChanged("swEsenzioneCuafDomestici");
    }
  }
  #endregion

  #region Nullable<decimal> PercentualeMinimaleCollaboratori
  private System.Nullable<decimal> percentualeminimalecollaboratori;

  /// <summary>
  /// Carries 2 and 2 like the hour fields and is stored apart from TipoMinimaleCollaboratori;
  /// setting one neither clears nor changes the other.
  /// </summary>
  [CifreIntere(2)]
  [CifreDecimali(2)]
  public System.Nullable<decimal> PercentualeMinimaleCollaboratori
  {
    get
    {
      return this.percentualeminimalecollaboratori;
    }
    set
    {
      this.percentualeminimalecollaboratori = value;
      OnPropertyChanged("PercentualeMinimaleCollaboratori");
    }
  }
  #endregion

  #region String TipoApprendistato
  private string tipoapprendistato;
  
  /// <summary>
  /// TipoApprendistato and TipoAgevolazioneApprendistato declare no LunghezzaMax, unlike most
  /// strings here. They are stored apart from IdApprendistato, MesiApprendistatoPrecedenti and the
  /// swRiduzioneApprendista field.
  /// </summary>
  public string TipoApprendistato
  {
    get
    {
      return this.tipoapprendistato;
    }
    set
    {
      this.tipoapprendistato = value;
      OnPropertyChanged("TipoApprendistato");
    }
  }
  #endregion

  #region String TipoAgevolazioneApprendistato
  private string tipoagevolazioneapprendistato;

  public string TipoAgevolazioneApprendistato
  {
    get
    {
      return this.tipoagevolazioneapprendistato;
    }
    set
    {
      this.tipoagevolazioneapprendistato = value;
      OnPropertyChanged("TipoAgevolazioneApprendistato");
    }
  }
  #endregion

  #region Nullable<bool> swFondoMinatori
  private System.Nullable<bool> swfondominatori;

  public System.Nullable<bool> swFondoMinatori
  {
    get
    {
      return this.swfondominatori;
    }
    set
    {
      this.swfondominatori = value;
      OnPropertyChanged("swFondoMinatori");
    }
  }
  #endregion

  #region String CP2011
  private string cp2011;

  /// <summary>
  /// A string with no attributes. The property name mixes capitals and digits, and the literal
  /// passed to OnPropertyChanged must match it exactly.
  /// </summary>
  public string CP2011
  {
    get
    {
      return this.cp2011;
    }
    set
    {
      this.cp2011 = value;
      OnPropertyChanged("CP2011");
    }
  }
  #endregion

  #region String CodCalamitaCollaboratoriUniemens
  private string codcalamitacollaboratoriuniemens;

  /// <summary>
  /// Last property of the class. Like CP2011 and the Apprendistato strings, it carries no
  /// attributes, so no length limit is declared for it.
  /// </summary>
  public string CodCalamitaCollaboratoriUniemens
  {
    get
    {
      return this.codcalamitacollaboratoriuniemens;
    }
    set
    {
      this.codcalamitacollaboratoriuniemens = value;
      OnPropertyChanged("CodCalamitaCollaboratoriUniemens");
    }
  }
  #endregion

  }
}
