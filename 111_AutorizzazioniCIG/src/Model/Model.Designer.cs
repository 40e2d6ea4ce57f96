namespace AutorizzazioniCIG.Model
{


    public class PROCEDURA_CONCORSUALE
    {

        private System.DateTime dATA_ISTANZA_FALLIMENTOField;

        private bool dATA_ISTANZA_FALLIMENTOFieldSpecified;

        private System.DateTime dATA_FALLIMENTO_DICHIARATOField;

        private bool dATA_FALLIMENTO_DICHIARATOFieldSpecified;

        private System.DateTime dATA_AMMISSIONE_CONCORDATOField;

        private bool dATA_AMMISSIONE_CONCORDATOFieldSpecified;

        private System.DateTime dATA_AMMINISTRAZIONE_STRAORDINARIAField;

        private bool dATA_AMMINISTRAZIONE_STRAORDINARIAFieldSpecified;

        private System.DateTime dATA_LIQUIDAZIONE_COATTAField;

        private bool dATA_LIQUIDAZIONE_COATTAFieldSpecified;

        private System.DateTime dATA_LIQUIDAZIONE_IMPRESAField;

        private bool dATA_LIQUIDAZIONE_IMPRESAFieldSpecified;
        public System.DateTime DATA_ISTANZA_FALLIMENTO
        {
            get
            {
                return this.dATA_ISTANZA_FALLIMENTOField;
            }
            set
            {
                this.dATA_ISTANZA_FALLIMENTOField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DATA_ISTANZA_FALLIMENTOSpecified
        {
            get
            {
                return this.dATA_ISTANZA_FALLIMENTOFieldSpecified;
            }
            set
            {
                this.dATA_ISTANZA_FALLIMENTOFieldSpecified = value;
            }
        }
        public System.DateTime DATA_FALLIMENTO_DICHIARATO
        {
            get
            {
                return this.dATA_FALLIMENTO_DICHIARATOField;
            }
            set
            {
                this.dATA_FALLIMENTO_DICHIARATOField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DATA_FALLIMENTO_DICHIARATOSpecified
        {
            get
            {
                return this.dATA_FALLIMENTO_DICHIARATOFieldSpecified;
            }
            set
            {
                this.dATA_FALLIMENTO_DICHIARATOFieldSpecified = value;
            }
        }
        public System.DateTime DATA_AMMISSIONE_CONCORDATO
        {
            get
            {
                return this.dATA_AMMISSIONE_CONCORDATOField;
            }
            set
            {
                this.dATA_AMMISSIONE_CONCORDATOField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DATA_AMMISSIONE_CONCORDATOSpecified
        {
            get
            {
                return this.dATA_AMMISSIONE_CONCORDATOFieldSpecified;
            }
            set
            {
                this.dATA_AMMISSIONE_CONCORDATOFieldSpecified = value;
            }
        }
        public System.DateTime DATA_AMMINISTRAZIONE_STRAORDINARIA
        {
            get
            {
                return this.dATA_AMMINISTRAZIONE_STRAORDINARIAField;
            }
            set
            {
                this.dATA_AMMINISTRAZIONE_STRAORDINARIAField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DATA_AMMINISTRAZIONE_STRAORDINARIASpecified
        {
            get
            {
                return this.dATA_AMMINISTRAZIONE_STRAORDINARIAFieldSpecified;
            }
            set
            {
                this.dATA_AMMINISTRAZIONE_STRAORDINARIAFieldSpecified = value;
            }
        }
        public System.DateTime DATA_LIQUIDAZIONE_COATTA
        {
            get
            {
                return this.dATA_LIQUIDAZIONE_COATTAField;
            }
            set
            {
                this.dATA_LIQUIDAZIONE_COATTAField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DATA_LIQUIDAZIONE_COATTASpecified
        {
            get
            {
                return this.dATA_LIQUIDAZIONE_COATTAFieldSpecified;
            }
            set
            {
                this.dATA_LIQUIDAZIONE_COATTAFieldSpecified = value;
            }
        }
        public System.DateTime DATA_LIQUIDAZIONE_IMPRESA
        {
            get
            {
                return this.dATA_LIQUIDAZIONE_IMPRESAField;
            }
            set
            {
                this.dATA_LIQUIDAZIONE_IMPRESAField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DATA_LIQUIDAZIONE_IMPRESASpecified
        {
            get
            {
                return this.dATA_LIQUIDAZIONE_IMPRESAFieldSpecified;
            }
            set
            {
                this.dATA_LIQUIDAZIONE_IMPRESAFieldSpecified = value;
            }
        }
    }

    public class LISTA_DOMANDE
    {

        private System.Collections.ObjectModel.ObservableCollection<DOMANDA> dOMANDAField;

        public LISTA_DOMANDE()
        {
            this.dOMANDAField = new System.Collections.ObjectModel.ObservableCollection<DOMANDA>();
        }
        public System.Collections.ObjectModel.ObservableCollection<DOMANDA> DOMANDA
        {
            get
            {
                return this.dOMANDAField;
            }
            set
            {
                this.dOMANDAField = value;
            }
        }
    }

    public class EVENTI_METEO_SETTIMANALI
    {

        private System.Collections.ObjectModel.ObservableCollection<EVENTI_METEO_SETTIMANA> eVENTI_METEO_SETTIMANAField;

        public EVENTI_METEO_SETTIMANALI()
        {
            this.eVENTI_METEO_SETTIMANAField = new System.Collections.ObjectModel.ObservableCollection<EVENTI_METEO_SETTIMANA>();
        }
        public System.Collections.ObjectModel.ObservableCollection<EVENTI_METEO_SETTIMANA> EVENTI_METEO_SETTIMANA
        {
            get
            {
                return this.eVENTI_METEO_SETTIMANAField;
            }
            set
            {
                this.eVENTI_METEO_SETTIMANAField = value;
            }
        }
    }

    public class CONTRATTO_INSERIMENTO
    {

        private System.Collections.ObjectModel.ObservableCollection<CONTRATTO_INSERIMENTO_DETTAGLIO> cONTRATTO_INSERIMENTO_DETTAGLIOField;

        public CONTRATTO_INSERIMENTO()
        {
            this.cONTRATTO_INSERIMENTO_DETTAGLIOField = new System.Collections.ObjectModel.ObservableCollection<CONTRATTO_INSERIMENTO_DETTAGLIO>();
        }
        public System.Collections.ObjectModel.ObservableCollection<CONTRATTO_INSERIMENTO_DETTAGLIO> CONTRATTO_INSERIMENTO_DETTAGLIO
        {
            get
            {
                return this.cONTRATTO_INSERIMENTO_DETTAGLIOField;
            }
            set
            {
                this.cONTRATTO_INSERIMENTO_DETTAGLIOField = value;
            }
        }
    }

    public class root
    {
        private rootDocumenti documentiField;

        private System.Collections.Generic.List<beneficiario> beneficiariField;

        public root()
        {
            this.beneficiariField = new System.Collections.Generic.List<beneficiario>();
            this.documentiField = new rootDocumenti();
        }

        public rootDocumenti documenti
        {
            get
            {
                return this.documentiField;
            }
            set
            {
                this.documentiField = value;
            }
        }

        public System.Collections.Generic.List<beneficiario> beneficiari
        {
            get
            {
                return this.beneficiariField;
            }
            set
            {
                this.beneficiariField = value;
            }
        }
    }

    public class rootDocumenti
    {

        private rootDocumentiDocumento documentoField;

        public rootDocumenti()
        {
            this.documentoField = new rootDocumentiDocumento();
        }

        public rootDocumentiDocumento documento
        {
            get
            {
                return this.documentoField;
            }
            set
            {
                this.documentoField = value;
            }
        }
    }

    public class rootDocumentiDocumento
    {

        private string vERSIONEField;

        private rootDocumentiDocumentoT4CONPRO t4CONPROField;

        private string denominazioneAziendaField;

        private string t4CODFISField;

        private string t4MATRICField;

        private string t2DENCANField;

        private string t2CAPCANField;

        private string t2BELFIOREField;

        private byte numeroIdentificativoDomandaField;

        private string t4DATDECField;

        private ushort t4NDECREField;

        private byte t4INTERVField;

        private byte tipoArticoloField;

        private string descrizioneTipoInterventoField;

        private string t41PRDDAL01Field;

        private string t41PRDAL01Field;

        private byte t41NSETT01Field;

        private byte t41HHOPE01Field;

        private byte t41MMOPE01Field;

        private byte t41HHIMP01Field;

        private byte t41MMIMP01Field;

        private byte t41NUMOS01Field;

        private byte t41OREOS01Field;

        private byte t41NUMIS01Field;

        private ushort t41OREIS01Field;

        private byte t41NUMOR01Field;

        private byte t41OREOR01Field;

        private byte t41NUMIR01Field;

        private byte t41OREIR01Field;

        private string t4ROTAZField;

        private string t4DATACQField;

        private string t4DATPRSField;

        private string t4DAITRAField;

        private string t4TIPPAGField;

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string VERSIONE
        {
            get
            {
                return this.vERSIONEField;
            }
            set
            {
                this.vERSIONEField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public rootDocumentiDocumentoT4CONPRO T4CONPRO
        {
            get
            {
                return this.t4CONPROField;
            }
            set
            {
                this.t4CONPROField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string DenominazioneAzienda
        {
            get
            {
                return this.denominazioneAziendaField;
            }
            set
            {
                this.denominazioneAziendaField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T4CODFIS
        {
            get
            {
                return this.t4CODFISField;
            }
            set
            {
                this.t4CODFISField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T4MATRIC
        {
            get
            {
                return this.t4MATRICField;
            }
            set
            {
                this.t4MATRICField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T2DENCAN
        {
            get
            {
                return this.t2DENCANField;
            }
            set
            {
                this.t2DENCANField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T2CAPCAN
        {
            get
            {
                return this.t2CAPCANField;
            }
            set
            {
                this.t2CAPCANField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T2BELFIORE
        {
            get
            {
                return this.t2BELFIOREField;
            }
            set
            {
                this.t2BELFIOREField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte NumeroIdentificativoDomanda
        {
            get
            {
                return this.numeroIdentificativoDomandaField;
            }
            set
            {
                this.numeroIdentificativoDomandaField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T4DATDEC
        {
            get
            {
                return this.t4DATDECField;
            }
            set
            {
                this.t4DATDECField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public ushort T4NDECRE
        {
            get
            {
                return this.t4NDECREField;
            }
            set
            {
                this.t4NDECREField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T4INTERV
        {
            get
            {
                return this.t4INTERVField;
            }
            set
            {
                this.t4INTERVField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte TipoArticolo
        {
            get
            {
                return this.tipoArticoloField;
            }
            set
            {
                this.tipoArticoloField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string DescrizioneTipoIntervento
        {
            get
            {
                return this.descrizioneTipoInterventoField;
            }
            set
            {
                this.descrizioneTipoInterventoField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T41PRDDAL01
        {
            get
            {
                return this.t41PRDDAL01Field;
            }
            set
            {
                this.t41PRDDAL01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T41PRDAL01
        {
            get
            {
                return this.t41PRDAL01Field;
            }
            set
            {
                this.t41PRDAL01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41NSETT01
        {
            get
            {
                return this.t41NSETT01Field;
            }
            set
            {
                this.t41NSETT01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41HHOPE01
        {
            get
            {
                return this.t41HHOPE01Field;
            }
            set
            {
                this.t41HHOPE01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41MMOPE01
        {
            get
            {
                return this.t41MMOPE01Field;
            }
            set
            {
                this.t41MMOPE01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41HHIMP01
        {
            get
            {
                return this.t41HHIMP01Field;
            }
            set
            {
                this.t41HHIMP01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41MMIMP01
        {
            get
            {
                return this.t41MMIMP01Field;
            }
            set
            {
                this.t41MMIMP01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41NUMOS01
        {
            get
            {
                return this.t41NUMOS01Field;
            }
            set
            {
                this.t41NUMOS01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41OREOS01
        {
            get
            {
                return this.t41OREOS01Field;
            }
            set
            {
                this.t41OREOS01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41NUMIS01
        {
            get
            {
                return this.t41NUMIS01Field;
            }
            set
            {
                this.t41NUMIS01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public ushort T41OREIS01
        {
            get
            {
                return this.t41OREIS01Field;
            }
            set
            {
                this.t41OREIS01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41NUMOR01
        {
            get
            {
                return this.t41NUMOR01Field;
            }
            set
            {
                this.t41NUMOR01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41OREOR01
        {
            get
            {
                return this.t41OREOR01Field;
            }
            set
            {
                this.t41OREOR01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41NUMIR01
        {
            get
            {
                return this.t41NUMIR01Field;
            }
            set
            {
                this.t41NUMIR01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public byte T41OREIR01
        {
            get
            {
                return this.t41OREIR01Field;
            }
            set
            {
                this.t41OREIR01Field = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T4ROTAZ
        {
            get
            {
                return this.t4ROTAZField;
            }
            set
            {
                this.t4ROTAZField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T4DATACQ
        {
            get
            {
                return this.t4DATACQField;
            }
            set
            {
                this.t4DATACQField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T4DATPRS
        {
            get
            {
                return this.t4DATPRSField;
            }
            set
            {
                this.t4DATPRSField = value;
            }
        }


        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T4DAITRA
        {
            get
            {
                return this.t4DAITRAField;
            }
            set
            {
                this.t4DAITRAField = value;
            }
        }


        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string T4TIPPAG
        {
            get
            {
                return this.t4TIPPAGField;
            }
            set
            {
                this.t4TIPPAGField = value;
            }
        }
    }

    public class rootBeneficiari
    {

        private System.Collections.Generic.List<beneficiario> beneficiarioField;

        private string origineField;

        public rootBeneficiari()
        {
            this.beneficiarioField = new System.Collections.Generic.List<beneficiario>();
        }


        public System.Collections.Generic.List<beneficiario> beneficiario
        {
            get
            {
                return this.beneficiarioField;
            }
            set
            {
                this.beneficiarioField = value;
            }
        }
        public string origine
        {
            get
            {
                return this.origineField;
            }
            set
            {
                this.origineField = value;
            }
        }
    }

    public class beneficiario
    {
        private byte id_BeneficiariField;

        private string cognomeField;

        private string nomeField;

        private string codiceFiscaleField;

        private string dataNascitaField;

        private string bfNascitaField;

        private rootBeneficiariBeneficiarioSesso sessoField;

        private string indirizzoDomicilioField;

        private string bfDomicilioField;

        private string capField;

        private string telefonoField;

        public byte Id_Beneficiari
        {
            get
            {
                return this.id_BeneficiariField;
            }
            set
            {
                this.id_BeneficiariField = value;
            }
        }

        public string Cognome
        {
            get
            {
                return this.cognomeField;
            }
            set
            {
                this.cognomeField = value;
            }
        }

        public string Nome
        {
            get
            {
                return this.nomeField;
            }
            set
            {
                this.nomeField = value;
            }
        }

        public string codiceFiscale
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

        public string dataNascita
        {
            get
            {
                return this.dataNascitaField;
            }
            set
            {
                this.dataNascitaField = value;
            }
        }

        public string BfNascita
        {
            get
            {
                return this.bfNascitaField;
            }
            set
            {
                this.bfNascitaField = value;
            }
        }

        public rootBeneficiariBeneficiarioSesso sesso
        {
            get
            {
                return this.sessoField;
            }
            set
            {
                this.sessoField = value;
            }
        }

        public string indirizzoDomicilio
        {
            get
            {
                return this.indirizzoDomicilioField;
            }
            set
            {
                this.indirizzoDomicilioField = value;
            }
        }

        public string BfDomicilio
        {
            get
            {
                return this.bfDomicilioField;
            }
            set
            {
                this.bfDomicilioField = value;
            }
        }

        public string cap
        {
            get
            {
                return this.capField;
            }
            set
            {
                this.capField = value;
            }
        }


        public string telefono
        {
            get
            {
                return this.telefonoField;
            }
            set
            {
                this.telefonoField = value;
            }
        }
    }

}
