namespace IvaPeriodica.Model
{
    using System.Xml.Serialization;
    using System;
    using System.CodeDom.Compiler;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Diagnostics;

    [GeneratedCodeAttribute("System.Xml", "4.7.2612.0")]
    [SerializableAttribute()]
    [DebuggerStepThroughAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:common")]
    [XmlIncludeAttribute(typeof(Comunicazione_IVP_Type))]
    public class Documento_Type
    {

        private string identificativoField;

        [XmlAttributeAttribute()]
        public string identificativo
        {
            get
            {
                return this.identificativoField;
            }
            set
            {
                this.identificativoField = value;
            }
        }
    }

    [GeneratedCodeAttribute("System.Xml", "4.7.2612.0")]
    [SerializableAttribute()]
    [DebuggerStepThroughAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
    [XmlRootAttribute("Comunicazione", Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp", IsNullable=false)]
    public class Comunicazione_IVP_Type : Documento_Type
    {
        public Comunicazione_IVP_Type()
        {
            this.DatiContabili = new System.Collections.Generic.List<DatiContabili_IVP_TypeModulo>();
            this.Frontespizio = new Frontespizio_IVP_Type();
        }

        public Frontespizio_IVP_Type Frontespizio { get; set; }

        [XmlArrayItemAttribute("Modulo", IsNullable=false)]
        public System.Collections.Generic.List<DatiContabili_IVP_TypeModulo> DatiContabili { get; set; }
    }

    [GeneratedCodeAttribute("System.Xml", "4.7.2612.0")]
    [SerializableAttribute()]
    [DebuggerStepThroughAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
    public class Frontespizio_IVP_Type
    {

        private string codiceFiscaleField;

        private string annoImpostaField;

        private string partitaIVAField;

        private string pIVAControllanteField;

        private string ultimoMeseField;

        private sbyte liquidazioneGruppoField;

        private string cFDichiaranteField;

        private string codiceCaricaDichiaranteField;

        private string codiceFiscaleSocietaField;

        private sbyte firmaDichiarazioneField;

        private string cFIntermediarioField;

        private string impegnoPresentazioneField;

        private string dataImpegnoField;

        private sbyte firmaIntermediarioField;

        private sbyte flagConfermaField;

        private string identificativoProdSoftwareField;

        public string CodiceFiscale
        {
            get
            {
                return this.codiceFiscaleField;
            }
            set
            {
                this.codiceFiscaleField = value;
            }
        }

        public string AnnoImposta
        {
            get
            {
                return this.annoImpostaField;
            }
            set
            {
                this.annoImpostaField = value;
            }
        }

        public string PartitaIVA
        {
            get
            {
                return this.partitaIVAField;
            }
            set
            {
                this.partitaIVAField = value;
            }
        }

        public string PIVAControllante
        {
            get
            {
                return this.pIVAControllanteField;
            }
            set
            {
                this.pIVAControllanteField = value;
            }
        }

        public string UltimoMese
        {
            get
            {
                return this.ultimoMeseField;
            }
            set
            {
                this.ultimoMeseField = value;
            }
        }

        public sbyte LiquidazioneGruppo
        {
            get
            {
                return this.liquidazioneGruppoField;
            }
            set
            {
                this.liquidazioneGruppoField = value;
            }
        }

        public string CFDichiarante
        {
            get
            {
                return this.cFDichiaranteField;
            }
            set
            {
                this.cFDichiaranteField = value;
            }
        }

        public string CodiceCaricaDichiarante
        {
            get
            {
                return this.codiceCaricaDichiaranteField;
            }
            set
            {
                this.codiceCaricaDichiaranteField = value;
            }
        }

        public string CodiceFiscaleSocieta
        {
            get
            {
                return this.codiceFiscaleSocietaField;
            }
            set
            {
                this.codiceFiscaleSocietaField = value;
            }
        }

        public sbyte FirmaDichiarazione
        {
            get
            {
                return this.firmaDichiarazioneField;
            }
            set
            {
                this.firmaDichiarazioneField = value;
            }
        }

        public string CFIntermediario
        {
            get
            {
                return this.cFIntermediarioField;
            }
            set
            {
                this.cFIntermediarioField = value;
            }
        }

        public string ImpegnoPresentazione
        {
            get
            {
                return this.impegnoPresentazioneField;
            }
            set
            {
                this.impegnoPresentazioneField = value;
            }
        }

        public string DataImpegno
        {
            get
            {
                return this.dataImpegnoField;
            }
            set
            {
                this.dataImpegnoField = value;
            }
        }

        public sbyte FirmaIntermediario
        {
            get
            {
                return this.firmaIntermediarioField;
            }
            set
            {
                this.firmaIntermediarioField = value;
            }
        }

        public sbyte FlagConferma
        {
            get
            {
                return this.flagConfermaField;
            }
            set
            {
                this.flagConfermaField = value;
            }
        }

        public string IdentificativoProdSoftware
        {
            get
            {
                return this.identificativoProdSoftwareField;
            }
            set
            {
                this.identificativoProdSoftwareField = value;
            }
        }
    }

    [GeneratedCodeAttribute("System.Xml", "4.7.2612.0")]
    [SerializableAttribute()]
    [DebuggerStepThroughAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType=true, Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
    public class DatiContabili_IVP_TypeModulo
    {

        private string numeroModuloField;

        private string meseField;

        private string trimestreField;

        private string subfornituraField;

        private string eventiEccezionaliField;

        private string operazioniStraordinarieField;

        private string totaleOperazioniAttiveField;

        private string totaleOperazioniPassiveField;

        private string ivaEsigibileField;

        private string ivaDetrattaField;

        private string ivaDovutaField;

        private string ivaCreditoField;

        private string debitoPrecedenteField;

        private string creditoPeriodoPrecedenteField;

        private string creditoAnnoPrecedenteField;

        private string versamentiAutoUEField;

        private string creditiImpostaField;

        private string interessiDovutiField;

        private string metodoField;

        private string accontoField;

        private string importoDaVersareField;

        private string importoACreditoField;

        public string NumeroModulo
        {
            get
            {
                return this.numeroModuloField;
            }
            set
            {
                this.numeroModuloField = value;
            }
        }

        public string Mese
        {
            get
            {
                return this.meseField;
            }
            set
            {
                this.meseField = value;
            }
        }

        public string Trimestre
        {
            get
            {
                return this.trimestreField;
            }
            set
            {
                this.trimestreField = value;
            }
        }

        public string Subfornitura
        {
            get
            {
                return this.subfornituraField;
            }
            set
            {
                this.subfornituraField = value;
            }
        }

        public string EventiEccezionali
        {
            get
            {
                return this.eventiEccezionaliField;
            }
            set
            {
                this.eventiEccezionaliField = value;
            }
        }

        public string OperazioniStraordinarie
        {
            get
            {
                return this.operazioniStraordinarieField;
            }
            set
            {
                this.operazioniStraordinarieField = value;
            }
        }

        public string TotaleOperazioniAttive
        {
            get
            {
                return this.totaleOperazioniAttiveField;
            }
            set
            {
                this.totaleOperazioniAttiveField = value;
            }
        }

        public string TotaleOperazioniPassive
        {
            get
            {
                return this.totaleOperazioniPassiveField;
            }
            set
            {
                this.totaleOperazioniPassiveField = value;
            }
        }

        public string IvaEsigibile
        {
            get
            {
                return this.ivaEsigibileField;
            }
            set
            {
                this.ivaEsigibileField = value;
            }
        }

        public string IvaDetratta
        {
            get
            {
                return this.ivaDetrattaField;
            }
            set
            {
                this.ivaDetrattaField = value;
            }
        }

        public string IvaDovuta
        {
            get
            {
                return this.ivaDovutaField;
            }
            set
            {
                this.ivaDovutaField = value;
            }
        }

        public string IvaCredito
        {
            get
            {
                return this.ivaCreditoField;
            }
            set
            {
                this.ivaCreditoField = value;
            }
        }

        public string DebitoPrecedente
        {
            get
            {
                return this.debitoPrecedenteField;
            }
            set
            {
                this.debitoPrecedenteField = value;
            }
        }

        public string CreditoPeriodoPrecedente
        {
            get
            {
                return this.creditoPeriodoPrecedenteField;
            }
            set
            {
                this.creditoPeriodoPrecedenteField = value;
            }
        }

        public string CreditoAnnoPrecedente
        {
            get
            {
                return this.creditoAnnoPrecedenteField;
            }
            set
            {
                this.creditoAnnoPrecedenteField = value;
            }
        }

        public string VersamentiAutoUE
        {
            get
            {
                return this.versamentiAutoUEField;
            }
            set
            {
                this.versamentiAutoUEField = value;
            }
        }

        public string CreditiImposta
        {
            get
            {
                return this.creditiImpostaField;
            }
            set
            {
                this.creditiImpostaField = value;
            }
        }

        public string InteressiDovuti
        {
            get
            {
                return this.interessiDovutiField;
            }
            set
            {
                this.interessiDovutiField = value;
            }
        }

        public string Metodo
        {
            get
            {
                return this.metodoField;
            }
            set
            {
                this.metodoField = value;
            }
        }

        public string Acconto
        {
            get
            {
                return this.accontoField;
            }
            set
            {
                this.accontoField = value;
            }
        }

        public string ImportoDaVersare
        {
            get
            {
                return this.importoDaVersareField;
            }
            set
            {
                this.importoDaVersareField = value;
            }
        }

        public string ImportoACredito
        {
            get
            {
                return this.importoACreditoField;
            }
            set
            {
                this.importoACreditoField = value;
            }
        }
    }

    [GeneratedCodeAttribute("System.Xml", "4.7.2612.0")]
    [SerializableAttribute()]
    [DebuggerStepThroughAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
    public class Intestazione_IVP_Type
    {

        private Intestazione_IVP_TypeCodiceFornitura codiceFornituraField;

        private string codiceFiscaleDichiaranteField;

        private string codiceCaricaField;

        private string idSistemaField;

        public Intestazione_IVP_TypeCodiceFornitura CodiceFornitura
        {
            get
            {
                return this.codiceFornituraField;
            }
            set
            {
                this.codiceFornituraField = value;
            }
        }

        public string CodiceFiscaleDichiarante
        {
            get
            {
                return this.codiceFiscaleDichiaranteField;
            }
            set
            {
                this.codiceFiscaleDichiaranteField = value;
            }
        }

        public string CodiceCarica
        {
            get
            {
                return this.codiceCaricaField;
            }
            set
            {
                this.codiceCaricaField = value;
            }
        }

        public string IdSistema
        {
            get
            {
                return this.idSistemaField;
            }
            set
            {
                this.idSistemaField = value;
            }
        }
    }

    /// <summary>
    /// The supply code of the header: IVP17 for 2017, IVP18 from 2018.
    /// </summary>
    [SerializableAttribute()]
    [XmlTypeAttribute(AnonymousType=true, Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
    public enum Intestazione_IVP_TypeCodiceFornitura
    {
        IVP17,
        IVP18,
    }

    [GeneratedCodeAttribute("System.Xml", "4.7.2612.0")]
    [SerializableAttribute()]
    [DebuggerStepThroughAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType=true, Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
    [XmlRootAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp", IsNullable=false)]
    public class Fornitura
    {
        public Fornitura()
        {
            this.Comunicazione = new Comunicazione_IVP_Type();
            this.Intestazione = new Intestazione_IVP_Type();
        }

        public Intestazione_IVP_Type Intestazione { get; set; }

        public Comunicazione_IVP_Type Comunicazione { get; set; }
    }

    public class Aziendeattivita : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }
        public string Atecofin2007 { get; set; }
        public string DescrizioneAttivita2007 { get; set; }
        public string Atecofin2025 { get; set; }
        public string DescrizioneAttivita2025 { get; set; }
        public ObservableCollection<Aziendeattivitadatiannuali>? ListaEsercizi { get; set; }
    }

    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
        public string? RegimeContabile { get; set; }
        public string? RegimeIVA { get; set; }
        public string? RegimeAgrario { get; set; }
        public bool? swVentilazione { get; set; }
        public decimal? ForfetizzazioneIVA { get; set; }
        public decimal? ProRata { get; set; }
        public bool? VersamentoIVTrimestre { get; set; }
        public bool? swIvaSospensione { get; set; }
        public decimal? PlafonAnnuo { get; set; }
        public byte? TipoInvioTelematico { get; set; }
        public string? ModelloIvaAnnuale { get; set; }
        public string? ModelloRedditi { get; set; }
        public bool? AperturaEffettuata { get; set; }
        public bool? ChiusuraEffettuata { get; set; }
        public decimal? AliquotaIRAP { get; set; }
        public string? IntraPeriodoAcquisti { get; set; }
        public string? IntraPeriodoVendite { get; set; }
        public int? IdAnagraficaObbligato { get; set; }
        public int? IdAnagraficaDelegato { get; set; }
        public string? PeriodicitaIva { get; set; }
        public bool? ContabilitaPressoTerzi { get; set; }
        public bool? PrimoAnnoContabilitaPressoTerzi { get; set; }
        public bool? IntraPrimoAnno { get; set; }
        public bool? IntraCessazioneVariazioneAttivita { get; set; }
        public bool? IntraValoreAnnuoArrivi { get; set; }
        public bool? IntraValoreAnnuoSpedizioni { get; set; }
        public int? IntraSezioneDogana { get; set; }
        public DateTime? UltimoBollato { get; set; }
    }

    public class Aziendecarichprinevani : Libreria.ZENRELORModel
    {
        private int id;
        private short idaziende;
        private int idanagrafica;
        private bool firmadichiarazioni;
        private byte carica;
        private DateTime? datanomina;
        private DateTime? datafinenomina;
        private GestioneAnagrafica.Model.Anagrafica anagraficarappresentante;

        public int Id { get => id;
            set
            {
                id = value;
                this.OnPropertyChanged("Id");
            }
        }
        public short IdAziende
        {
            get => idaziende;
            set
            {
                idaziende = value;
                this.OnPropertyChanged("IdAziende");
            }
        }
        public int IdAnagrafica
        {
            get => idanagrafica;
            set
            {
                idanagrafica = value;
                this.OnPropertyChanged("IdAnagrafica");
            }
        }
        public bool FirmaDichiarazioni
        {
            get => firmadichiarazioni;
            set
            {
                firmadichiarazioni = value;
                this.OnPropertyChanged("FirmaDichiarazioni");
            }
        }

        [Libreria.CifreIntere(2)]
        public byte Carica
        {
            get => carica;
            set
            {
                carica = value;
                this.OnPropertyChanged("Carica");
            }
        }
        public DateTime? DataNomina
        {
            get => datanomina;
            set
            {
                datanomina = value;
                this.OnPropertyChanged("DataNomina");
            }
        }
        public DateTime? DataFineNomina
        {
            get => datafinenomina;
            set
            {
                datafinenomina = value;
                this.OnPropertyChanged("DataFineNomina");
            }
        }
        public GestioneAnagrafica.Model.Anagrafica AnagraficaRappresentante
        {
            get => anagraficarappresentante;
            set
            {
                anagraficarappresentante = value;
                this.OnPropertyChanged("AnagraficaRappresentante");
            }
        }
    }
    public class Studio
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
    }

    public class Impegno
    {
        public string IntermediarioRagionprineVane { get; set; }
        public string IntermediarioIndirizzo { get; set; }
        public string IntermediarioLocalita { get; set; }
        public string IntermediarioCodiceFiscale { get; set; }
        public string IntermediarioPartitaIva { get; set; }
        public string ContribuenteRagionprineVane { get; set; }
        public string ContribuenteIndirizzo { get; set; }
        public string ContribuenteLocalita { get; set; }
        public string ContribuenteCodiceFiscale { get; set; }
        public string ContribuentePartitaIva { get; set; }
        public string DichiaranteRagionprineVane { get; set; }
        public string DichiaranteCodiceFiscale { get; set; }
        public string Contribuente { get; set; }
        public string Intermediario { get; set; }
        public string DescrizioneImpegno { get; set; }
        public System.DateTime DataImpegno { get; set; }
    }
}
