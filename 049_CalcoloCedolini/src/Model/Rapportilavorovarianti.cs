/*
 * Holds one version of an employment relationship's terms as a bindable record, with a start date,
 * an optional end date, keys to contract, qualification and level, working hours, and groups of
 * properties such as the Collaboratori, Agricoli, Edile and Unimare ones. Each field is private
 * and is written only by its property's setter, which stores the value and then calls
 * OnPropertyChanged, inherited from ZENRELORModel, with that property's name. No setter validates,
 * rounds or derives anything, so properties can be assigned in any order and stay independent of
 * one another. Several properties carry LunghezzaMax, CifreIntere or CifreDecimali attributes from
 * Libreria, and the setters themselves do not apply those limits.
 */
using Libreria;
using System;

namespace CalcoloCedolini.Model;

/// <summary>
/// No constructor and no field initializers are declared, so a new instance starts with the
/// language defaults: 0 for the int keys, DateTime.MinValue for Decorrenza and null for every
/// nullable member.
/// </summary>
public class Rapportilavorovarianti : ZENRELORModel
{
	/// <summary>
	/// Backing field for Id; like every field below it, it is assigned only inside its own
	/// property's setter, so every change made through this class raises a notification.
	/// </summary>
	private int id;

	private int idRapportoLavoro;

	private int idAziendeAttivita;

	/// <summary>
	/// Non-nullable DateTime: until assigned it holds DateTime.MinValue, which a reader cannot tell
	/// apart from a minimum date that was stored on purpose.
	/// </summary>
	private DateTime decorrenza;

	/// <summary>
	/// Nullable, unlike decorrenza, so the end date can be absent; null is stored and notified like
	/// any other value.
	/// </summary>
	private DateTime? dataFine;

	private int idContratto;

	private int idQualifica;

	private int? idLivello;

	private string? codiceEnte;

	private int? idPosizioneInail;

	private string? mansioni;

	private int? idCentroCosto;

	private decimal? orePartTime;

	private short? oreContrattuali;

	private decimal? oreSettimanali;

	private int? rateoAggiuntivo;

	private int? idIntegrazione;

	private int? idStrutturaVoci;

	private int? idApprendistato;

	private short? mesiApprendistatoPrecedenti;

	private string? tipoRetribuzione;

	private string? qualificaUnilav;

	private string? tipologiaUnilav;

	private string? codiceLuogoLavoro;

	private string? indirizzoLavoro;

	private string? categoriaIscrizioneUnimare;

	private string? stipulaUnimare;

	private bool? verbaleUnimare;

	private string? luogoIscrizioneUnimare;

	private string? tipoOrarioSettimanale;

	private int? giornoRiposo;

	private bool? swfestivitalavorative;

	private decimal? oreLunedi;

	private decimal? oreMartedi;

	private decimal? oreMercoledi;

	private decimal? oreGiovedi;

	private decimal? oreVenerdi;

	private decimal? oreSabato;

	private decimal? oreDomenica;

	private DateTime? decorrenzaScatti;

	private DateTime? dataProssimoScatto;

	private int? numeroScattiMaturati;

	private string? tipoParttimeUniemens;

	private decimal? compensoAnnualeCollaboratori;

	private decimal? rateoCompensoCollaboratori;

	private string? tipoCompensoCollaboratori;

	private string? tipoMinimaleCollaboratori;

	private int? meseInizioCompensoCollaboratori;

	private string? tipoRapportoCollaboratoriUniemens;

	private string? tipoAttivitaCollaboratoriUniemens;

	private string? altraAssicurazioneCollaboratori;

	private int? giornatePrevisteAgricoli;

	private int? giornateGennaioAgricoli;

	private int? giornateFebbraioAgricoli;

	private int? giornateMarzoAgricoli;

	private int? giornateAprileAgricoli;

	private int? giornateMaggioAgricoli;

	private int? giornateGiugnoAgricoli;

	private int? giornateLuglioAgricoli;

	private int? giornateAgostoAgricoli;

	private int? giornateSettembreAgricoli;

	private int? giornateOttobreAgricoli;

	private int? giornateNovembreAgricoli;

	private int? giornateDicembreAgricoli;

	private string? mansioneEdile;

	private string? qualificaEdile;

	private int? idContrattiFerie;

	private bool? swesenzionecuafdomestici;

	private decimal? percentualeMinimaleCollaboratori;

	private bool? swriduzioneapprendista;

	private string? tipoApprendistato;

	private string? tipoContrattoAgricoli;

	private byte? categoriaContrattualeAgricoli;

	private byte? areaAgricoli;

	private string? livelloAgricoli;

	private int? idCommessa;

	private string? cP2011;

	private string? tipoAgevolazioneApprendistato;

	private bool? swfondominatori;

	private string? tipologiaLavorazione;

	private int? idContrattiPermessi;

	private decimal? minimaleContrattuale;

	private DateTime? dataUltimaModifica;

	private decimal? aumentoIntegrazione;

	private string? cPUnimare;

	private bool? swsolopresenza;

	private string? codCalamitaCollaboratoriUniemens;

	private string? codiceLivelloApprendistaUnilav;

	private string? note;

    /// <summary>
    /// Every notification string must match the property name exactly, including case, or bindings
    /// on that property stop refreshing. Renaming a property means changing bridator string too.
    /// </summary>
    public int Id
	{
		// Getters return the field directly, with no notification and no replacement of null by a
		// default.
		get
		{
			return id;
		}
		// No equality check comes before the notification: assigning 5 when Id already holds 5
		// still raises a change for Id.
		set
		{
			id = value;
			// The field is written before OnPropertyChanged runs, so a handler that reads Id back
			// sees the new value; with the two lines swapped, handlers would read the old one.
			OnPropertyChanged("Id");
		}
	}

    /// <summary>
    /// Key of the parent relationship; the setter does not look it up, so any int, including 0 or a
    /// negative number, is accepted and notified.
    /// </summary>
    public int IdRapportoLavoro
	{
		get
		{
			return idRapportoLavoro;
		}
		set
		{
			idRapportoLavoro = value;
			OnPropertyChanged("IdRapportoLavoro");
		}
	}

    public int IdAziendeAttivita
	{
		get
		{
			return idAziendeAttivita;
		}
		set
		{
			idAziendeAttivita = value;
			OnPropertyChanged("IdAziendeAttivita");
		}
	}

	/// <summary>
	/// Stored exactly as given, time of day included, because the setter does not truncate the
	/// value to a date.
	/// </summary>
	public DateTime Decorrenza
	{
		get
		{
			return decorrenza;
		}
		set
		{
			decorrenza = value;
			OnPropertyChanged("Decorrenza");
		}
	}

    /// <summary>
    /// The class keeps no rule tying DataFine to Decorrenza, so an end date earlier than the start
    /// is stored without complaint.
    /// </summary>
    public DateTime? DataFine
	{
		get
		{
			return dataFine;
		}
		set
		{
			dataFine = value;
			OnPropertyChanged("DataFine");
		}
	}

    public int IdContratto
	{
		get
		{
			return idContratto;
		}
		set
		{
			idContratto = value;
			OnPropertyChanged("IdContratto");
		}
	}

    /// <summary>
    /// Non-nullable like IdContratto, so an instance always reports some qualification key, 0 if it
    /// was never set.
    /// </summary>
    public int IdQualifica
	{
		get
		{
			return idQualifica;
		}
		set
		{
			idQualifica = value;
			OnPropertyChanged("IdQualifica");
		}
	}

    /// <summary>
    /// Nullable, unlike IdContratto and IdQualifica, so a missing level reads as null rather than
    /// 0.
    /// </summary>
    public int? IdLivello
	{
		get
		{
			return idLivello;
		}
		set
		{
			idLivello = value;
			OnPropertyChanged("IdLivello");
		}
	}

    /// <summary>
    /// The setter neither trims nor checks length, so a 15-character string is stored whole;
    /// LunghezzaMax(11) only marks the property for whatever code reads that attribute.
    /// </summary>
    [LunghezzaMax(11)]
    
    public string? CodiceEnte
	{
		get
		{
			return codiceEnte;
		}
		set
		{
			codiceEnte = value;
			OnPropertyChanged("CodiceEnte");
		}
	}

    public int? IdPosizioneInail
	{
		get
		{
			return idPosizioneInail;
		}
		set
		{
			idPosizioneInail = value;
			OnPropertyChanged("IdPosizioneInail");
		}
	}

    [LunghezzaMax(20)]
    
    public string? Mansioni
	{
		get
		{
			return mansioni;
		}
		set
		{
			mansioni = value;
			OnPropertyChanged("Mansioni");
		}
	}

    public int? IdCentroCosto
	{
		get
		{
			return idCentroCosto;
		}
		set
		{
			idCentroCosto = value;
			OnPropertyChanged("IdCentroCosto");
		}
	}

    /// <summary>
    /// The attribute pair is metadata only in this class: assigning 123.456m stores 123.456m
    /// unchanged, since the setter neither rounds nor rejects it.
    /// </summary>
    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OrePartTime
	{
		get
		{
			return orePartTime;
		}
		set
		{
			orePartTime = value;
			OnPropertyChanged("OrePartTime");
		}
	}

    /// <summary>
    /// Held as short, unlike the decimal hour properties around it, so only whole numbers fit; a
    /// caller with 37.5 hours has to choose the rounding before assigning.
    /// </summary>
    public short? OreContrattuali
	{
		get
		{
			return oreContrattuali;
		}
		set
		{
			oreContrattuali = value;
			OnPropertyChanged("OreContrattuali");
		}
	}

    /// <summary>
    /// Independent of the seven per-day values from OreLunedi to OreDomenica: nothing here
    /// recomputes it when a day changes, so 8 hours on each of five days does not turn it into 40
    /// by itself.
    /// </summary>
    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OreSettimanali
	{
		get
		{
			return oreSettimanali;
		}
		set
		{
			oreSettimanali = value;
			OnPropertyChanged("OreSettimanali");
		}
	}

    public int? RateoAggiuntivo
	{
		get
		{
			return rateoAggiuntivo;
		}
		set
		{
			rateoAggiuntivo = value;
			OnPropertyChanged("RateoAggiuntivo");
		}
	}

    public int? IdIntegrazione
	{
		get
		{
			return idIntegrazione;
		}
		set
		{
			idIntegrazione = value;
			OnPropertyChanged("IdIntegrazione");
		}
	}

    public int? IdStrutturaVoci
	{
		get
		{
			return idStrutturaVoci;
		}
		set
		{
			idStrutturaVoci = value;
			OnPropertyChanged("IdStrutturaVoci");
		}
	}

    public int? IdApprendistato
	{
		get
		{
			return idApprendistato;
		}
		set
		{
			idApprendistato = value;
			OnPropertyChanged("IdApprendistato");
		}
	}

    /// <summary>
    /// A short, so values up to 32767 fit; negative numbers are accepted too, since the setter has
    /// no range check.
    /// </summary>
    public short? MesiApprendistatoPrecedenti
	{
		get
		{
			return mesiApprendistatoPrecedenti;
		}
		set
		{
			mesiApprendistatoPrecedenti = value;
			OnPropertyChanged("MesiApprendistatoPrecedenti");
		}
	}

    /// <summary>
    /// A single-character code by its attribute, but the type is still string, so null and an empty
    /// string are both possible and stay distinct.
    /// </summary>
    [LunghezzaMax(1)]
    public string? TipoRetribuzione
	{
		get
		{
			return tipoRetribuzione;
		}
		set
		{
			tipoRetribuzione = value;
			OnPropertyChanged("TipoRetribuzione");
		}
	}

    [LunghezzaMax(10)]
    
    public string? QualificaUnilav
	{
		get
		{
			return qualificaUnilav;
		}
		set
		{
			qualificaUnilav = value;
			OnPropertyChanged("QualificaUnilav");
		}
	}

    [LunghezzaMax(7)]
    
    public string? TipologiaUnilav
	{
		get
		{
			return tipologiaUnilav;
		}
		set
		{
			tipologiaUnilav = value;
			OnPropertyChanged("TipologiaUnilav");
		}
	}

    [LunghezzaMax(4)]
    
    public string? CodiceLuogoLavoro
	{
		get
		{
			return codiceLuogoLavoro;
		}
		set
		{
			codiceLuogoLavoro = value;
			OnPropertyChanged("CodiceLuogoLavoro");
		}
	}

    [LunghezzaMax(35)]
    
    public string? IndirizzoLavoro
	{
		get
		{
			return indirizzoLavoro;
		}
		set
		{
			indirizzoLavoro = value;
			OnPropertyChanged("IndirizzoLavoro");
		}
	}

    [LunghezzaMax(1)]
    
    public string? CategoriaIscrizioneUnimare
	{
		get
		{
			return categoriaIscrizioneUnimare;
		}
		set
		{
			categoriaIscrizioneUnimare = value;
			OnPropertyChanged("CategoriaIscrizioneUnimare");
		}
	}

    [LunghezzaMax(3)]
    
    public string? StipulaUnimare
	{
		get
		{
			return stipulaUnimare;
		}
		set
		{
			stipulaUnimare = value;
			OnPropertyChanged("StipulaUnimare");
		}
	}

    [CifreIntere(1)]
    public bool? VerbaleUnimare
	{
		get
		{
			return verbaleUnimare;
		}
		set
		{
			verbaleUnimare = value;
			OnPropertyChanged("VerbaleUnimare");
		}
	}

    [LunghezzaMax(3)]
    
    public string? LuogoIscrizioneUnimare
	{
		get
		{
			return luogoIscrizioneUnimare;
		}
		set
		{
			luogoIscrizioneUnimare = value;
			OnPropertyChanged("LuogoIscrizioneUnimare");
		}
	}

    [LunghezzaMax(1)]
    
    public string? TipoOrarioSettimanale
	{
		get
		{
			return tipoOrarioSettimanale;
		}
		set
		{
			tipoOrarioSettimanale = value;
			OnPropertyChanged("TipoOrarioSettimanale");
		}
	}

    public int? GiornoRiposo
	{
		get
		{
			return giornoRiposo;
		}
		set
		{
			giornoRiposo = value;
			OnPropertyChanged("GiornoRiposo");
		}
	}

    /// <summary>
    /// The property name starts with lowercase "sw" while bridator field is all lowercase. The
    /// notification string must keep the property's casing, "swFestivitaLavorative", for bindings
    /// to match. The same applies to every other sw property.
    /// </summary>
    public bool? swFestivitaLavorative
	{
		get
		{
			return swfestivitalavorative;
		}
		set
		{
			swfestivitalavorative = value;
			OnPropertyChanged("swFestivitaLavorative");
		}
	}

    /// <summary>
    /// First of seven per-day hour properties with the same attribute pair; setting all seven
    /// raises seven separate notifications, one per day, and none for OreSettimanali.
    /// </summary>
    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OreLunedi
	{
		get
		{
			return oreLunedi;
		}
		set
		{
			oreLunedi = value;
			OnPropertyChanged("OreLunedi");
		}
	}

    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OreMartedi
	{
		get
		{
			return oreMartedi;
		}
		set
		{
			oreMartedi = value;
			OnPropertyChanged("OreMartedi");
		}
	}

    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OreMercoledi
	{
		get
		{
			return oreMercoledi;
		}
		set
		{
			oreMercoledi = value;
			OnPropertyChanged("OreMercoledi");
		}
	}

    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OreGiovedi
	{
		get
		{
			return oreGiovedi;
		}
		set
		{
			oreGiovedi = value;
			OnPropertyChanged("OreGiovedi");
		}
	}

    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OreVenerdi
	{
		get
		{
			return oreVenerdi;
		}
		set
		{
			oreVenerdi = value;
			OnPropertyChanged("OreVenerdi");
		}
	}

    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OreSabato
	{
		get
		{
			return oreSabato;
		}
		set
		{
			oreSabato = value;
			OnPropertyChanged("OreSabato");
		}
	}

    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? OreDomenica
	{
		get
		{
			return oreDomenica;
		}
		set
		{
			oreDomenica = value;
			OnPropertyChanged("OreDomenica");
		}
	}

	/// <summary>
	/// DecorrenzaScatti, DataProssimoScatto and NumeroScattiMaturati are stored separately; this
	/// class never advances the next date or the count from the start date, so any relation among
	/// them is kept by the code that assigns them.
	/// </summary>
	public DateTime? DecorrenzaScatti
	{
		get
		{
			return decorrenzaScatti;
		}
		set
		{
			decorrenzaScatti = value;
			OnPropertyChanged("DecorrenzaScatti");
		}
	}

	public DateTime? DataProssimoScatto
	{
		get
		{
			return dataProssimoScatto;
		}
		set
		{
			dataProssimoScatto = value;
			OnPropertyChanged("DataProssimoScatto");
		}
	}

    public int? NumeroScattiMaturati
	{
		get
		{
			return numeroScattiMaturati;
		}
		set
		{
			numeroScattiMaturati = value;
			OnPropertyChanged("NumeroScattiMaturati");
		}
	}

    [LunghezzaMax(1)]
    
    public string? TipoParttimeUniemens
	{
		get
		{
			return tipoParttimeUniemens;
		}
		set
		{
			tipoParttimeUniemens = value;
			OnPropertyChanged("TipoParttimeUniemens");
		}
	}

    /// <summary>
    /// Takes a wider integer-digit attribute, 6, than RateoCompensoCollaboratori, 5; the two are
    /// stored independently and the rateo is not derived from this amount here.
    /// </summary>
    [CifreDecimali(2)]
    [CifreIntere(6)]
    public decimal? CompensoAnnualeCollaboratori
	{
		get
		{
			return compensoAnnualeCollaboratori;
		}
		set
		{
			compensoAnnualeCollaboratori = value;
			OnPropertyChanged("CompensoAnnualeCollaboratori");
		}
	}

    [CifreDecimali(2)]
    [CifreIntere(5)]
    public decimal? RateoCompensoCollaboratori
	{
		get
		{
			return rateoCompensoCollaboratori;
		}
		set
		{
			rateoCompensoCollaboratori = value;
			OnPropertyChanged("RateoCompensoCollaboratori");
		}
	}

    [LunghezzaMax(1)]
    
    public string? TipoCompensoCollaboratori
	{
		get
		{
			return tipoCompensoCollaboratori;
		}
		set
		{
			tipoCompensoCollaboratori = value;
			OnPropertyChanged("TipoCompensoCollaboratori");
		}
	}

    [LunghezzaMax(1)]
    
    public string? TipoMinimaleCollaboratori
	{
		get
		{
			return tipoMinimaleCollaboratori;
		}
		set
		{
			tipoMinimaleCollaboratori = value;
			OnPropertyChanged("TipoMinimaleCollaboratori");
		}
	}

    /// <summary>
    /// No range check: 0, 13 or null are all stored as given.
    /// </summary>
    public int? MeseInizioCompensoCollaboratori
	{
		get
		{
			return meseInizioCompensoCollaboratori;
		}
		set
		{
			meseInizioCompensoCollaboratori = value;
			OnPropertyChanged("MeseInizioCompensoCollaboratori");
		}
	}

    [LunghezzaMax(2)]
    
    public string? TipoRapportoCollaboratoriUniemens
	{
		get
		{
			return tipoRapportoCollaboratoriUniemens;
		}
		set
		{
			tipoRapportoCollaboratoriUniemens = value;
			OnPropertyChanged("TipoRapportoCollaboratoriUniemens");
		}
	}

    [LunghezzaMax(2)]
    
    public string? TipoAttivitaCollaboratoriUniemens
	{
		get
		{
			return tipoAttivitaCollaboratoriUniemens;
		}
		set
		{
			tipoAttivitaCollaboratoriUniemens = value;
			OnPropertyChanged("TipoAttivitaCollaboratoriUniemens");
		}
	}

    [LunghezzaMax(3)]
    
    public string? AltraAssicurazioneCollaboratori
	{
		get
		{
			return altraAssicurazioneCollaboratori;
		}
		set
		{
			altraAssicurazioneCollaboratori = value;
			OnPropertyChanged("AltraAssicurazioneCollaboratori");
		}
	}

    /// <summary>
    /// Kept apart from the twelve monthly counts that follow; no sum is checked, so months adding
    /// up to 150 can sit beside a total of 120.
    /// </summary>
    public int? GiornatePrevisteAgricoli
	{
		get
		{
			return giornatePrevisteAgricoli;
		}
		set
		{
			giornatePrevisteAgricoli = value;
			OnPropertyChanged("GiornatePrevisteAgricoli");
		}
	}

    /// <summary>
    /// One property per month from Gennaio to Dicembre, each notifying only its own name, so a
    /// yearly total computed elsewhere gets no notification from these setters.
    /// </summary>
    public int? GiornateGennaioAgricoli
	{
		get
		{
			return giornateGennaioAgricoli;
		}
		set
		{
			giornateGennaioAgricoli = value;
			OnPropertyChanged("GiornateGennaioAgricoli");
		}
	}

    public int? GiornateFebbraioAgricoli
	{
		get
		{
			return giornateFebbraioAgricoli;
		}
		set
		{
			giornateFebbraioAgricoli = value;
			OnPropertyChanged("GiornateFebbraioAgricoli");
		}
	}

    public int? GiornateMarzoAgricoli
	{
		get
		{
			return giornateMarzoAgricoli;
		}
		set
		{
			giornateMarzoAgricoli = value;
			OnPropertyChanged("GiornateMarzoAgricoli");
		}
	}

    public int? GiornateAprileAgricoli
	{
		get
		{
			return giornateAprileAgricoli;
		}
		set
		{
			giornateAprileAgricoli = value;
			OnPropertyChanged("GiornateAprileAgricoli");
		}
	}

    public int? GiornateMaggioAgricoli
	{
		get
		{
			return giornateMaggioAgricoli;
		}
		set
		{
			giornateMaggioAgricoli = value;
			OnPropertyChanged("GiornateMaggioAgricoli");
		}
	}

    public int? GiornateGiugnoAgricoli
	{
		get
		{
			return giornateGiugnoAgricoli;
		}
		set
		{
			giornateGiugnoAgricoli = value;
			OnPropertyChanged("GiornateGiugnoAgricoli");
		}
	}

    public int? GiornateLuglioAgricoli
	{
		get
		{
			return giornateLuglioAgricoli;
		}
		set
		{
			giornateLuglioAgricoli = value;
			OnPropertyChanged("GiornateLuglioAgricoli");
		}
	}

    public int? GiornateAgostoAgricoli
	{
		get
		{
			return giornateAgostoAgricoli;
		}
		set
		{
			giornateAgostoAgricoli = value;
			OnPropertyChanged("GiornateAgostoAgricoli");
		}
	}

    public int? GiornateSettembreAgricoli
	{
		get
		{
			return giornateSettembreAgricoli;
		}
		set
		{
			giornateSettembreAgricoli = value;
			OnPropertyChanged("GiornateSettembreAgricoli");
		}
	}

    public int? GiornateOttobreAgricoli
	{
		get
		{
			return giornateOttobreAgricoli;
		}
		set
		{
			giornateOttobreAgricoli = value;
			OnPropertyChanged("GiornateOttobreAgricoli");
		}
	}

    public int? GiornateNovembreAgricoli
	{
		get
		{
			return giornateNovembreAgricoli;
		}
		set
		{
			giornateNovembreAgricoli = value;
			OnPropertyChanged("GiornateNovembreAgricoli");
		}
	}

    public int? GiornateDicembreAgricoli
	{
		get
		{
			return giornateDicembreAgricoli;
		}
		set
		{
			giornateDicembreAgricoli = value;
			OnPropertyChanged("GiornateDicembreAgricoli");
		}
	}

    [LunghezzaMax(2)]
    
    public string? MansioneEdile
	{
		get
		{
			return mansioneEdile;
		}
		set
		{
			mansioneEdile = value;
			OnPropertyChanged("MansioneEdile");
		}
	}

    [LunghezzaMax(2)]
    
    public string? QualificaEdile
	{
		get
		{
			return qualificaEdile;
		}
		set
		{
			qualificaEdile = value;
			OnPropertyChanged("QualificaEdile");
		}
	}

    /// <summary>
    /// Like IdContrattiPermessi further down, a nullable key stored without any lookup, so null and
    /// 0 remain two different values.
    /// </summary>
    public int? IdContrattiFerie
	{
		get
		{
			return idContrattiFerie;
		}
		set
		{
			idContrattiFerie = value;
			OnPropertyChanged("IdContrattiFerie");
		}
	}

    /// <summary>
    /// Nullable bool, so null, false and true are three distinct stored states; the setter does not
    /// turn null into false.
    /// </summary>
    public bool? swEsenzioneCuafDomestici
	{
		get
		{
			return swesenzionecuafdomestici;
		}
		set
		{
			swesenzionecuafdomestici = value;
			OnPropertyChanged("swEsenzioneCuafDomestici");
		}
	}

    [CifreDecimali(2)]
    [CifreIntere(2)]
    public decimal? PercentualeMinimaleCollaboratori
	{
		get
		{
			return percentualeMinimaleCollaboratori;
		}
		set
		{
			percentualeMinimaleCollaboratori = value;
			OnPropertyChanged("PercentualeMinimaleCollaboratori");
		}
	}

    public bool? swRiduzioneApprendista
	{
		get
		{
			return swriduzioneapprendista;
		}
		set
		{
			swriduzioneapprendista = value;
			OnPropertyChanged("swRiduzioneApprendista");
		}
	}

    /// <summary>
    /// Stored separately from IdApprendistato; nothing here keeps this code and that key
    /// consistent.
    /// </summary>
    [LunghezzaMax(1)]
    
    public string? TipoApprendistato
	{
		get
		{
			return tipoApprendistato;
		}
		set
		{
			tipoApprendistato = value;
			OnPropertyChanged("TipoApprendistato");
		}
	}

    [LunghezzaMax(3)]
    
    public string? TipoContrattoAgricoli
	{
		get
		{
			return tipoContrattoAgricoli;
		}
		set
		{
			tipoContrattoAgricoli = value;
			OnPropertyChanged("TipoContrattoAgricoli");
		}
	}

    /// <summary>
    /// Stored as a byte, so only 0 to 255 fit; a wider int has to be cast by the caller before
    /// assignment, and the setter adds no check of its own.
    /// </summary>
    [CifreIntere(2)]
    public byte? CategoriaContrattualeAgricoli
	{
		get
		{
			return categoriaContrattualeAgricoli;
		}
		set
		{
			categoriaContrattualeAgricoli = value;
			OnPropertyChanged("CategoriaContrattualeAgricoli");
		}
	}

    [CifreIntere(1)]
    public byte? AreaAgricoli
	{
		get
		{
			return areaAgricoli;
		}
		set
		{
			areaAgricoli = value;
			OnPropertyChanged("AreaAgricoli");
		}
	}

    [LunghezzaMax(2)]
    
    public string? LivelloAgricoli
	{
		get
		{
			return livelloAgricoli;
		}
		set
		{
			livelloAgricoli = value;
			OnPropertyChanged("LivelloAgricoli");
		}
	}

    public int? IdCommessa
	{
		get
		{
			return idCommessa;
		}
		set
		{
			idCommessa = value;
			OnPropertyChanged("IdCommessa");
		}
	}

    /// <summary>
    /// The property keeps the capitals of CP2011 while the field is cP2011; the notification string
    /// follows the property, not the field, as it does for CPUnimare.
    /// </summary>
    [LunghezzaMax(12)]
    
    public string? CP2011
	{
		get
		{
			return cP2011;
		}
		set
		{
			cP2011 = value;
			OnPropertyChanged("CP2011");
		}
	}

    [LunghezzaMax(2)]
    
    public string? TipoAgevolazioneApprendistato
	{
		get
		{
			return tipoAgevolazioneApprendistato;
		}
		set
		{
			tipoAgevolazioneApprendistato = value;
			OnPropertyChanged("TipoAgevolazioneApprendistato");
		}
	}

    public bool? swFondoMinatori
	{
		get
		{
			return swfondominatori;
		}
		set
		{
			swfondominatori = value;
			OnPropertyChanged("swFondoMinatori");
		}
	}

    [LunghezzaMax(50)]
    
    public string? TipologiaLavorazione
	{
		get
		{
			return tipologiaLavorazione;
		}
		set
		{
			tipologiaLavorazione = value;
			OnPropertyChanged("TipologiaLavorazione");
		}
	}

    public int? IdContrattiPermessi
	{
		get
		{
			return idContrattiPermessi;
		}
		set
		{
			idContrattiPermessi = value;
			OnPropertyChanged("IdContrattiPermessi");
		}
	}

    /// <summary>
    /// Given three integer digits by its attribute, while PercentualeMinimaleCollaboratori has two;
    /// neither value is used to compute the other in this class.
    /// </summary>
    [CifreDecimali(2)]
    [CifreIntere(3)]
    public decimal? MinimaleContrattuale
	{
		get
		{
			return minimaleContrattuale;
		}
		set
		{
			minimaleContrattuale = value;
			OnPropertyChanged("MinimaleContrattuale");
		}
	}

	/// <summary>
	/// Does not update itself: changing any other property leaves this date as it was, so it
	/// changes only when assigned directly.
	/// </summary>
	public DateTime? DataUltimaModifica
	{
		get
		{
			return dataUltimaModifica;
		}
		set
		{
			dataUltimaModifica = value;
			OnPropertyChanged("DataUltimaModifica");
		}
	}

    /// <summary>
    /// Stored beside IdIntegrazione without any link in code; changing IdIntegrazione neither
    /// clears nor recomputes this amount.
    /// </summary>
    [CifreDecimali(2)]
    [CifreIntere(5)]
    public decimal? AumentoIntegrazione
	{
		get
		{
			return aumentoIntegrazione;
		}
		set
		{
			aumentoIntegrazione = value;
			OnPropertyChanged("AumentoIntegrazione");
		}
	}

    [LunghezzaMax(12)]
    
    public string? CPUnimare
	{
		get
		{
			return cPUnimare;
		}
		set
		{
			cPUnimare = value;
			OnPropertyChanged("CPUnimare");
		}
	}

    public bool? swSoloPresenza
	{
		get
		{
			return swsolopresenza;
		}
		set
		{
			swsolopresenza = value;
			OnPropertyChanged("swSoloPresenza");
		}
	}

    [LunghezzaMax(2)]
    
    public string? CodCalamitaCollaboratoriUniemens
	{
		get
		{
			return codCalamitaCollaboratoriUniemens;
		}
		set
		{
			codCalamitaCollaboratoriUniemens = value;
			OnPropertyChanged("CodCalamitaCollaboratoriUniemens");
		}
	}

    [LunghezzaMax(5)]
    
    public string? CodiceLivelloApprendistaUnilav
	{
		get
		{
			return codiceLivelloApprendistaUnilav;
		}
		set
		{
			codiceLivelloApprendistaUnilav = value;
			OnPropertyChanged("CodiceLivelloApprendistaUnilav");
		}
	}

    /// <summary>
    /// At 99, the largest length limit in the class; as with the others, the setter stores longer
    /// text unchanged.
    /// </summary>
    [LunghezzaMax(99)]
    
    public string? Note
	{
		get
		{
			return note;
		}
		set
		{
			note = value;
			OnPropertyChanged("Note");
		}
	}
}
