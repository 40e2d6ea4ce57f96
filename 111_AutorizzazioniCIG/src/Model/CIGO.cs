/*
 * Object model for an XML document built with XmlSerializer. A CIGO root holds header strings and
 * a list of DOMANDA requests. Each DOMANDA owns one AZIENDA, one UNITA_PRODUTTIVA with its
 * UNITA_PRODUTTIVA_DETTAGLIO rows, one OGGETTO_DOMANDA and nine further record lists. Every
 * property is a plain get/set over a private field, with no validation and no derived values.
 * Several optional values are paired with an XmlIgnore bool named after them plus "Specified";
 * XmlSerializer treats that flag as the switch that decides whether the value is written. The
 * constructors create the collections and the AZIENDA, UNITA_PRODUTTIVA and OGGETTO_DOMANDA
 * children in advance.
 */
using System;
using System.Xml.Serialization;
using System.Xml;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Collections.ObjectModel;
namespace AutorizzazioniCIG.Model
{
	/// <summary>
	/// Root of the tree. Without an XmlRoot attribute, the root element takes the class name.
	/// Members with no attributes are written as elements named after their properties.
	/// </summary>
	public class CIGO
	{

		private string vERSIONE_XSD_DI_RIFERIMENTOField;

		private TIPO_PROVENIENZA cODICE_PROVENIENZAField;

		private string nOME_PRODOTTOField;

		private string vERSIONE_PRODOTTOField;

		/// <summary>
		/// Stored as given. Nothing in this model computes it or checks it against the rest of the
		/// document, so any value has to come from the caller.
		/// </summary>
		private string cODICE_DI_CONTROLLOField;

		private System.Collections.ObjectModel.ObservableCollection<DOMANDA> lISTA_DOMANDEField;

		/// <summary>
		/// Creates an empty request list, so requests can be added straight away, and presets
		/// VERSIONE_XSD_DI_RIFERIMENTO. Assigning the property afterwards replaces that preset.
		/// </summary>
		public CIGO()
		{
			lISTA_DOMANDEField = new ObservableCollection<DOMANDA>();
			vERSIONE_XSD_DI_RIFERIMENTOField = "1.12";
		}
		public string VERSIONE_XSD_DI_RIFERIMENTO
		{
			get
			{
				return this.vERSIONE_XSD_DI_RIFERIMENTOField;
			}
			set
			{
				this.vERSIONE_XSD_DI_RIFERIMENTOField = value;
			}
		}

		public TIPO_PROVENIENZA CODICE_PROVENIENZA
		{
			get
			{
				return this.cODICE_PROVENIENZAField;
			}
			set
			{
				this.cODICE_PROVENIENZAField = value;
			}
		}

		public string NOME_PRODOTTO
		{
			get
			{
				return this.nOME_PRODOTTOField;
			}
			set
			{
				this.nOME_PRODOTTOField = value;
			}
		}

		public string VERSIONE_PRODOTTO
		{
			get
			{
				return this.vERSIONE_PRODOTTOField;
			}
			set
			{
				this.vERSIONE_PRODOTTOField = value;
			}
		}

		public string CODICE_DI_CONTROLLO
		{
			get
			{
				return this.cODICE_DI_CONTROLLOField;
			}
			set
			{
				this.cODICE_DI_CONTROLLOField = value;
			}
		}

		/// <summary>
		/// Written as a LISTA_DOMANDE wrapper holding one DOMANDA element per item. IsNullable =
		/// false makes the serializer skip null entries instead of writing nil elements. An empty
		/// collection still produces its wrapper element; a null one assigned through the setter
		/// produces none.
		/// </summary>
		[XmlArray(Order = 5), XmlArrayItem("DOMANDA", IsNullable = false)]
		public ObservableCollection<DOMANDA> LISTA_DOMANDE
		{
			get
			{
				return this.lISTA_DOMANDEField;
			}
			set
			{
				this.lISTA_DOMANDEField = value;
			}
		}
	}

	/// <summary>
	/// One request: sector and request type, two optional dates, user id and ticket, the company,
	/// the production unit and the request subject, then nine record lists. A collection without an
	/// XmlArray attribute still gets a wrapper element named after its property, and its items are
	/// named after their element type.
	/// </summary>
	public class DOMANDA
	{

		private TIPO_SETTORE sETTOREField;

		private TIPO_123 tIPO_RICHIESTAField;

		private System.Nullable<System.DateTime> dATA_COMPILAZIONEField;

		private bool dATA_COMPILAZIONEFieldSpecified;

		private System.Nullable<System.DateTime> dATA_PRESENTAZIONEField;

		private bool dATA_PRESENTAZIONEFieldSpecified;

		private string iDENTIFICATIVO_UTENTEField;

		private string tICKETField;

		private AZIENDA aZIENDAField;

		private UNITA_PRODUTTIVA uNITA_PRODUTTIVAField;

		private OGGETTO_DOMANDA oGGETTO_DOMANDAField;

		private System.Collections.ObjectModel.ObservableCollection<ORARIO_SETTIMANALE_EFFETTUATO> oRARIO_SETTIMANALE_EFFETTUATOField;
		private System.Collections.ObjectModel.ObservableCollection<EVENTI_METEO_SETTIMANA> eVENTI_METEO_SETTIMANALIField;

		private System.Collections.ObjectModel.ObservableCollection<LAVORATORI_ADDETTI> lAVORATORI_ADDETTIField;

		private System.Collections.ObjectModel.ObservableCollection<COMUNICAZIONI_AI_SINDACATI> cOMUNICAZIONI_AI_SINDACATIField;

		private System.Collections.ObjectModel.ObservableCollection<RIPRESA_ATTIVITA> rIPRESA_ATTIVITAField;

		private System.Collections.ObjectModel.ObservableCollection<CONTRATTO_INSERIMENTO_DETTAGLIO> cONTRATTO_INSERIMENTOField;

		private System.Collections.ObjectModel.ObservableCollection<PROROGA> pROROGAField;

		private System.Collections.ObjectModel.ObservableCollection<INTERVENTO_STRAORDINARIO> iNTERVENTO_STRAORDINARIOField;

		private System.Collections.ObjectModel.ObservableCollection<PROCEDURA_CONCORSUALE> pROCEDURA_CONCORSUALEField;

		/// <summary>
		/// Creates the nine lists and the three child blocks in advance, so code filling a new
		/// request can reach nested members without null checks. The scalar fields keep their type
		/// defaults.
		/// </summary>
		public DOMANDA()
		{
			pROCEDURA_CONCORSUALEField = new System.Collections.ObjectModel.ObservableCollection<PROCEDURA_CONCORSUALE>();
			iNTERVENTO_STRAORDINARIOField = new System.Collections.ObjectModel.ObservableCollection<INTERVENTO_STRAORDINARIO>();
			pROROGAField = new System.Collections.ObjectModel.ObservableCollection<PROROGA>();
			cONTRATTO_INSERIMENTOField = new System.Collections.ObjectModel.ObservableCollection<CONTRATTO_INSERIMENTO_DETTAGLIO>();
			rIPRESA_ATTIVITAField = new System.Collections.ObjectModel.ObservableCollection<RIPRESA_ATTIVITA>();
			cOMUNICAZIONI_AI_SINDACATIField = new System.Collections.ObjectModel.ObservableCollection<COMUNICAZIONI_AI_SINDACATI>();
			lAVORATORI_ADDETTIField = new System.Collections.ObjectModel.ObservableCollection<LAVORATORI_ADDETTI>();
			eVENTI_METEO_SETTIMANALIField = new System.Collections.ObjectModel.ObservableCollection<EVENTI_METEO_SETTIMANA>();
			oRARIO_SETTIMANALE_EFFETTUATOField = new System.Collections.ObjectModel.ObservableCollection<ORARIO_SETTIMANALE_EFFETTUATO>();
			oGGETTO_DOMANDAField = new OGGETTO_DOMANDA();
			uNITA_PRODUTTIVAField = new UNITA_PRODUTTIVA();
			aZIENDAField = new AZIENDA();
		}


		public TIPO_SETTORE SETTORE
		{
			get
			{
				return this.sETTOREField;
			}
			set
			{
				this.sETTOREField = value;
			}
		}

		public TIPO_123 TIPO_RICHIESTA
		{
			get
			{
				return this.tIPO_RICHIESTAField;
			}
			set
			{
				this.tIPO_RICHIESTAField = value;
			}
		}

		public System.Nullable<System.DateTime> DATA_COMPILAZIONE
		{
			get
			{
				return this.dATA_COMPILAZIONEField;
			}
			set
			{
				this.dATA_COMPILAZIONEField = value;
			}
		}

		/// <summary>
		/// XmlSerializer links this flag to DATA_COMPILAZIONE by name. While the flag is false the
		/// date is left out even if it holds a value, and reading a document that contains the
		/// element sets the flag to true. Assigning the date does not touch the flag, so callers
		/// must set both.
		/// </summary>
		[System.Xml.Serialization.XmlIgnoreAttribute()]
		public bool DATA_COMPILAZIONESpecified
		{
			get
			{
				return this.dATA_COMPILAZIONEFieldSpecified;
			}
			set
			{
				this.dATA_COMPILAZIONEFieldSpecified = value;
			}
		}

		public System.Nullable<System.DateTime> DATA_PRESENTAZIONE
		{
			get
			{
				return this.dATA_PRESENTAZIONEField;
			}
			set
			{
				this.dATA_PRESENTAZIONEField = value;
			}
		}

		/// <summary>
		/// DATA_PRESENTAZIONE works the same way. A new DOMANDA starts with both flags false, so
		/// neither date is written until its flag is set.
		/// </summary>
		[System.Xml.Serialization.XmlIgnoreAttribute()]
		public bool DATA_PRESENTAZIONESpecified
		{
			get
			{
				return this.dATA_PRESENTAZIONEFieldSpecified;
			}
			set
			{
				this.dATA_PRESENTAZIONEFieldSpecified = value;
			}
		}

		public string IDENTIFICATIVO_UTENTE
		{
			get
			{
				return this.iDENTIFICATIVO_UTENTEField;
			}
			set
			{
				this.iDENTIFICATIVO_UTENTEField = value;
			}
		}

		public string TICKET
		{
			get
			{
				return this.tICKETField;
			}
			set
			{
				this.tICKETField = value;
			}
		}

		public AZIENDA AZIENDA
		{
			get
			{
				return this.aZIENDAField;
			}
			set
			{
				this.aZIENDAField = value;
			}
		}

		public UNITA_PRODUTTIVA UNITA_PRODUTTIVA
		{
			get
			{
				return this.uNITA_PRODUTTIVAField;
			}
			set
			{
				this.uNITA_PRODUTTIVAField = value;
			}
		}

		public OGGETTO_DOMANDA OGGETTO_DOMANDA
		{
			get
			{
				return this.oGGETTO_DOMANDAField;
			}
			set
			{
				this.oGGETTO_DOMANDAField = value;
			}
		}

		/// <summary>
		/// Has no XmlArray attribute, but it is still written as a wrapper named after the
		/// property, with its items named by their type.
		/// </summary>
		public System.Collections.ObjectModel.ObservableCollection<ORARIO_SETTIMANALE_EFFETTUATO> ORARIO_SETTIMANALE_EFFETTUATO
		{
			get
			{
				return this.oRARIO_SETTIMANALE_EFFETTUATOField;
			}
			set
			{
				this.oRARIO_SETTIMANALE_EFFETTUATOField = value;
			}
		}

		/// <summary>
		/// The wrapper keeps the plural property name, while each item is written as
		/// EVENTI_METEO_SETTIMANA. Null entries are skipped.
		/// </summary>
		[System.Xml.Serialization.XmlArrayAttribute(Order = 10), System.Xml.Serialization.XmlArrayItemAttribute("EVENTI_METEO_SETTIMANA", IsNullable = false)]
		public System.Collections.ObjectModel.ObservableCollection<EVENTI_METEO_SETTIMANA> EVENTI_METEO_SETTIMANALI
		{
			get
			{
				return this.eVENTI_METEO_SETTIMANALIField;
			}
			set
			{
				this.eVENTI_METEO_SETTIMANALIField = value;
			}
		}

		public System.Collections.ObjectModel.ObservableCollection<LAVORATORI_ADDETTI> LAVORATORI_ADDETTI
		{
			get
			{
				return this.lAVORATORI_ADDETTIField;
			}
			set
			{
				this.lAVORATORI_ADDETTIField = value;
			}
		}

		public System.Collections.ObjectModel.ObservableCollection<COMUNICAZIONI_AI_SINDACATI> COMUNICAZIONI_AI_SINDACATI
		{
			get
			{
				return this.cOMUNICAZIONI_AI_SINDACATIField;
			}
			set
			{
				this.cOMUNICAZIONI_AI_SINDACATIField = value;
			}
		}

		public System.Collections.ObjectModel.ObservableCollection<RIPRESA_ATTIVITA> RIPRESA_ATTIVITA
		{
			get
			{
				return this.rIPRESA_ATTIVITAField;
			}

			set
			{
				this.rIPRESA_ATTIVITAField = value;
			}
		}

		/// <summary>
		/// The wrapper is named CONTRATTO_INSERIMENTO and each entry is a
		/// CONTRATTO_INSERIMENTO_DETTAGLIO element. Renaming the property changes the wrapper name
		/// but not the item name fixed here.
		/// </summary>
		[System.Xml.Serialization.XmlArrayAttribute(Order = 14)]
		[System.Xml.Serialization.XmlArrayItemAttribute("CONTRATTO_INSERIMENTO_DETTAGLIO", typeof(CONTRATTO_INSERIMENTO_DETTAGLIO), IsNullable = false)]
		public System.Collections.ObjectModel.ObservableCollection<CONTRATTO_INSERIMENTO_DETTAGLIO> CONTRATTO_INSERIMENTO
		{
			get
			{
				return this.cONTRATTO_INSERIMENTOField;
			}

			set
			{
				this.cONTRATTO_INSERIMENTOField = value;
			}
		}

		public System.Collections.ObjectModel.ObservableCollection<PROROGA> PROROGA
		{
			get
			{
				return this.pROROGAField;
			}
			set
			{
				this.pROROGAField = value;
			}
		}

		public System.Collections.ObjectModel.ObservableCollection<INTERVENTO_STRAORDINARIO> INTERVENTO_STRAORDINARIO
		{
			get
			{
				return this.iNTERVENTO_STRAORDINARIOField;
			}
			set
			{
				this.iNTERVENTO_STRAORDINARIOField = value;
			}
		}

		public System.Collections.ObjectModel.ObservableCollection<PROCEDURA_CONCORSUALE> PROCEDURA_CONCORSUALE
		{
			get
			{
				return this.pROCEDURA_CONCORSUALEField;
			}
			set
			{
				this.pROCEDURA_CONCORSUALEField = value;
			}
		}
	}

	/// <summary>
	/// Company block with no constructor. String members left null are omitted from the output.
	/// DATA_INIZIO_ATTIVITA has no flag, so it is always written, as DateTime.MinValue if never
	/// set. MAESTRANZE_IN_FORZA appears only under its flag.
	/// </summary>
	public class AZIENDA
	{

		private string mATRICOLAField;

		private string rAGIONE_SOCIALEField;

		private string cODICE_FISCALEField;

		private System.DateTime dATA_INIZIO_ATTIVITAField;

		private int mAESTRANZE_IN_FORZAField;

		private bool mAESTRANZE_IN_FORZAFieldSpecified;

		private string rECAPITO_PER_COMUNICAZIONIField;

		private string cOMUNEField;

		private string pROVINCIAField;

		private string cAPField;

		private string eMAILField;

		private string tELEFONOField;

		public string MATRICOLA
		{
			get
			{
				return this.mATRICOLAField;
			}
			set
			{
				this.mATRICOLAField = value;
			}
		}

		public string RAGIONE_SOCIALE
		{
			get
			{
				return this.rAGIONE_SOCIALEField;
			}
			set
			{
				this.rAGIONE_SOCIALEField = value;
			}
		}

		public string CODICE_FISCALE
		{
			get
			{
				return this.cODICE_FISCALEField;
			}
			set
			{
				this.cODICE_FISCALEField = value;
			}
		}

		public System.DateTime DATA_INIZIO_ATTIVITA
		{
			get
			{
				return this.dATA_INIZIO_ATTIVITAField;
			}
			set
			{
				this.dATA_INIZIO_ATTIVITAField = value;
			}
		}

		public int MAESTRANZE_IN_FORZA
		{
			get
			{
				return this.mAESTRANZE_IN_FORZAField;
			}
			set
			{
				this.mAESTRANZE_IN_FORZAField = value;
			}
		}

		/// <summary>
		/// With this flag true, a headcount of 0 is written as 0. With it false, the element is
		/// absent whatever the count.
		/// </summary>
		[System.Xml.Serialization.XmlIgnoreAttribute()]
		public bool MAESTRANZE_IN_FORZASpecified
		{
			get
			{
				return this.mAESTRANZE_IN_FORZAFieldSpecified;
			}
			set
			{
				this.mAESTRANZE_IN_FORZAFieldSpecified = value;
			}
		}

		public string RECAPITO_PER_COMUNICAZIONI
		{
			get
			{
				return this.rECAPITO_PER_COMUNICAZIONIField;
			}
			set
			{
				this.rECAPITO_PER_COMUNICAZIONIField = value;
			}
		}

		public string COMUNE
		{
			get
			{
				return this.cOMUNEField;
			}
			set
			{
				this.cOMUNEField = value;
			}
		}

		public string PROVINCIA
		{
			get
			{
				return this.pROVINCIAField;
			}
			set
			{
				this.pROVINCIAField = value;
			}
		}

		public string CAP
		{
			get
			{
				return this.cAPField;
			}
			set
			{
				this.cAPField = value;
			}
		}

		public string EMAIL
		{
			get
			{
				return this.eMAILField;
			}
			set
			{
				this.eMAILField = value;
			}
		}

		public string TELEFONO
		{
			get
			{
				return this.tELEFONOField;
			}
			set
			{
				this.tELEFONOField = value;
			}
		}
	}

	/// <summary>
	/// Production unit block. ALTITUDINE, DATA_INIZIO and DATA_PRESUNTA_FINE are written only when
	/// their Specified flags are true. NUMERO_LAVORATORI has no flag, so a unit whose count is
	/// never set writes 0.
	/// </summary>
	public class UNITA_PRODUTTIVA
	{

		private string pROVINCIAField;

		private string cOMUNEField;

		private string uBICAZIONEField;

		private string cAPField;

		private System.Nullable<int> aLTITUDINEField;

		private bool aLTITUDINEFieldSpecified;

		private string cOMMITTENTEField;

		private System.DateTime dATA_INIZIOField;

		private bool dATA_INIZIOFieldSpecified;

		private System.DateTime dATA_PRESUNTA_FINEField;

		private bool dATA_PRESUNTA_FINEFieldSpecified;

		private TIPO_12 tIPO_LAVORIField;

		private string gENERE_ATTIVITAField;

		private string fASE_LAVORATIVAField;

		private int nUMERO_LAVORATORIField;

		private string mANSIONE_LAVORATORIField;

		private SI_NO tRASFERTISTIField;

		private System.Collections.ObjectModel.ObservableCollection<UNITA_PRODUTTIVA_DETTAGLIO> uNITA_PRODUTTIVA_DETTAGLIOField;

		/// <summary>
		/// TRASFERTISTI starts as SI_NO.N instead of its type's default, and the detail list starts
		/// empty. A unit built without touching either still carries both.
		/// </summary>
		public UNITA_PRODUTTIVA()
		{
			this.uNITA_PRODUTTIVA_DETTAGLIOField = new ObservableCollection<UNITA_PRODUTTIVA_DETTAGLIO>();
			this.tRASFERTISTIField = SI_NO.N;
		}


		public string PROVINCIA
		{
			get
			{
				return this.pROVINCIAField;
			}
			set
			{
				this.pROVINCIAField = value;
			}
		}

		public string COMUNE
		{
			get
			{
				return this.cOMUNEField;
			}
			set
			{
				this.cOMUNEField = value;
			}
		}

		public string UBICAZIONE
		{
			get
			{
				return this.uBICAZIONEField;
			}
			set
			{
				this.uBICAZIONEField = value;
			}
		}

		public string CAP
		{
			get
			{
				return this.cAPField;
			}
			set
			{
				this.cAPField = value;
			}
		}

		/// <summary>
		/// Whether ALTITUDINE appears is decided by ALTITUDINESpecified, not by whether the value
		/// is null or set.
		/// </summary>
		public System.Nullable<int> ALTITUDINE
		{
			get
			{
				return this.aLTITUDINEField;
			}
			set
			{
				this.aLTITUDINEField = value;
			}
		}

		[System.Xml.Serialization.XmlIgnoreAttribute()]
		public bool ALTITUDINESpecified
		{
			get
			{
				return this.aLTITUDINEFieldSpecified;
			}
			set
			{
				this.aLTITUDINEFieldSpecified = value;
			}
		}

		public string COMMITTENTE
		{
			get
			{
				return this.cOMMITTENTEField;
			}
			set
			{
				this.cOMMITTENTEField = value;
			}
		}

		/// <summary>
		/// A plain DateTime paired with DATA_INIZIOSpecified. Assigning a date alone keeps it out
		/// of the output until that flag is set. DATA_PRESUNTA_FINE follows the same rule.
		/// </summary>
		public System.DateTime DATA_INIZIO
		{
			get
			{
				return this.dATA_INIZIOField;
			}
			set
			{
				this.dATA_INIZIOField = value;
			}
		}

		[System.Xml.Serialization.XmlIgnoreAttribute()]
		public bool DATA_INIZIOSpecified
		{
			get
			{
				return this.dATA_INIZIOFieldSpecified;
			}
			set
			{
				this.dATA_INIZIOFieldSpecified = value;
			}
		}

		public System.DateTime DATA_PRESUNTA_FINE
		{
			get
			{
				return this.dATA_PRESUNTA_FINEField;
			}
			set
			{
				this.dATA_PRESUNTA_FINEField = value;
			}
		}

		[System.Xml.Serialization.XmlIgnoreAttribute()]
		public bool DATA_PRESUNTA_FINESpecified
		{
			get
			{
				return this.dATA_PRESUNTA_FINEFieldSpecified;
			}
			set
			{
				this.dATA_PRESUNTA_FINEFieldSpecified = value;
			}
		}

		public TIPO_12 TIPO_LAVORI
		{
			get
			{
				return this.tIPO_LAVORIField;
			}
			set
			{
				this.tIPO_LAVORIField = value;
			}
		}

		public string GENERE_ATTIVITA
		{
			get
			{
				return this.gENERE_ATTIVITAField;
			}
			set
			{
				this.gENERE_ATTIVITAField = value;
			}
		}

		public string FASE_LAVORATIVA
		{
			get
			{
				return this.fASE_LAVORATIVAField;
			}
			set
			{
				this.fASE_LAVORATIVAField = value;
			}
		}

		public int NUMERO_LAVORATORI
		{
			get
			{
				return this.nUMERO_LAVORATORIField;
			}
			set
			{
				this.nUMERO_LAVORATORIField = value;
			}
		}

		public string MANSIONE_LAVORATORI
		{
			get
			{
				return this.mANSIONE_LAVORATORIField;
			}
			set
			{
				this.mANSIONE_LAVORATORIField = value;
			}
		}

		/// <summary>
		/// Has no Specified flag, so the value preset in the constructor is written unless it is
		/// replaced.
		/// </summary>
		public SI_NO TRASFERTISTI
		{
			get
			{
				return this.tRASFERTISTIField;
			}
			set
			{
				this.tRASFERTISTIField = value;
			}
		}

		public System.Collections.ObjectModel.ObservableCollection<UNITA_PRODUTTIVA_DETTAGLIO> UNITA_PRODUTTIVA_DETTAGLIO
		{
			get
			{
				return this.uNITA_PRODUTTIVA_DETTAGLIOField;
			}
			set
			{
				this.uNITA_PRODUTTIVA_DETTAGLIOField = value;
			}
		}
	}

	/// <summary>
	/// Detail row with no constructor and no Specified flags, so every member is always written.
	/// The four int counts read 0 when they are never set.
	/// </summary>
	public class UNITA_PRODUTTIVA_DETTAGLIO
	{

		private TIPO_ORARIO oRARIOField;

		private TIPO_QUALIFICA qUALIFICAField;

		private int nUMERO_LAVORATORI_INFORZAField;

		private int oRE_SETTIMANAField;

		private int mINUTI_SETTIMANAField;

		private int gIORNI_SETTIMANAField;

		public TIPO_ORARIO ORARIO
		{
			get
			{
				return this.oRARIOField;
			}
			set
			{
				this.oRARIOField = value;
			}
		}

		public TIPO_QUALIFICA QUALIFICA
		{
			get
			{
				return this.qUALIFICAField;
			}
			set
			{
				this.qUALIFICAField = value;
			}
		}

		public int NUMERO_LAVORATORI_INFORZA
		{
			get
			{
				return this.nUMERO_LAVORATORI_INFORZAField;
			}
			set
			{
				this.nUMERO_LAVORATORI_INFORZAField = value;
			}
		}

		public int ORE_SETTIMANA
		{
			get
			{
				return this.oRE_SETTIMANAField;
			}
			set
			{
				this.oRE_SETTIMANAField = value;
			}
		}

		/// <summary>
		/// Minutes are kept apart from ORE_SETTIMANA. Nothing carries a value of 60 or more over
		/// into hours.
		/// </summary>
		public int MINUTI_SETTIMANA
		{
			get
			{
				return this.mINUTI_SETTIMANAField;
			}
			set
			{
				this.mINUTI_SETTIMANAField = value;
			}
		}

		public int GIORNI_SETTIMANA
		{
			get
			{
				return this.gIORNI_SETTIMANAField;
			}
			set
			{
				this.gIORNI_SETTIMANAField = value;
			}
		}
	}

	/// <summary>
	/// Request subject: period dates, week count, total hours as text, event code and description.
	/// Nothing here derives NUMERO_SETTIMANE from DATA_DAL and DATA_AL or checks that DATA_AL is
	/// not earlier than DATA_DAL, so callers keep them consistent.
	/// </summary>
	public class OGGETTO_DOMANDA
	{

		private System.DateTime dATA_DALField;

		private System.DateTime dATA_ALField;

		private int nUMERO_SETTIMANEField;

		private string tOTALE_ORE_CIGField;

		private DominioCodiceEvento cODICE_EVENTOField;

		private string dESCRIZIONE_EVENTOField;

		public System.DateTime DATA_DAL
		{
			get
			{
				return this.dATA_DALField;
			}
			set
			{
				this.dATA_DALField = value;
			}
		}



		public System.DateTime DATA_AL
		{
			get
			{
				return this.dATA_ALField;
			}
			set
			{
				this.dATA_ALField = value;
			}
		}

		public int NUMERO_SETTIMANE
		{
			get
			{
				return this.nUMERO_SETTIMANEField;
			}
			set
			{
				this.nUMERO_SETTIMANEField = value;
			}
		}

		/// <summary>
		/// Kept as a string, so the caller chooses the number format written to the XML. Nothing
		/// parses or sums it.
		/// </summary>
		public string TOTALE_ORE_CIG
		{
			get
			{
				return this.tOTALE_ORE_CIGField;
			}
			set
			{
				this.tOTALE_ORE_CIGField = value;
			}
		}

		public DominioCodiceEvento CODICE_EVENTO
		{
			get
			{
				return this.cODICE_EVENTOField;
			}
			set
			{
				this.cODICE_EVENTOField = value;
			}
		}

		public string DESCRIZIONE_EVENTO
		{
			get
			{
				return this.dESCRIZIONE_EVENTOField;
			}
			set
			{
				this.dESCRIZIONE_EVENTOField = value;
			}
		}
	}
}
