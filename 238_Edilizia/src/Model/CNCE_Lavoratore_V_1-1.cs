namespace Edilizia.Model {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/lavoratore")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/lavoratore", IsNullable=false)]
    public partial class CNCE_Lavoratore
    {
        private string lV_CodIscrizioneCEField;

        private string lV_CognomeField;

        private string lV_NomeField;

        private string lV_CodiceFiscaleField;

        private string lV_RigaBisField;

        private string lV_DatadiNascitaField;

        private string lV_CodComunediNascitaField;

        private string lV_ComunediNascitaField;

        private string lV_ProvinciadiNascitaField;

        private CNCE_LavoratoreLV_Sesso lV_SessoField;

        private string lV_NazionalitaField;

        private string lV_TipoViaResidenzaField;

        private string lV_IndirizzoResidenzaField;

        private string lV_NumCivicoResidenzaField;

        private string lV_CAPResidenzaField;

        private string lV_LocalitaResidenzaField;

        private string lV_CodComuneResidenzaField;

        private string lV_ComuneResidenzaField;

        private string lV_ProvinciaResidenzaField;

        private string lV_EmailField;

        private string lV_CellulareField;

        private string lV_CodPaeseField;

        private string lV_CheckDigitField;

        private string lV_CINField;

        private string lV_ABIField;

        private string lV_CABField;

        private string lV_ContoCorrenteField;

        private string lV_LavFuoriProvinciaField;

        private string lV_AltraCassaField;

        private string lV_DataAssunzioneField;

        private string lV_TipoAssunzioneField;

        private CNCE_LavoratoreLV_TipoOccupazione lV_TipoOccupazioneField;

        private string lV_EsenzLimitiCCNLField;

        private string lV_SpecificaRapportoField;

        private string lV_GiornoCessazioneField;

        private string lV_TipoCessazioneField;

        private string lV_CodiceQualificaField;

        private string lV_CodiceSemestreApprendistatoField;

        private string lV_CodiceMansioneField;

        private string lV_OreSettimanaliField;

        private decimal lV_PercPartTimeField;

        private decimal lV_PagaOrariaField;

        private decimal lV_SuperminimoOrarioField;

        private decimal lV_MaggCaposquadraField;

        private decimal lV_CottimoField;

        private string lV_SuperminimoMensileField;

        private System.Collections.Generic.List<CNCE_LavoroCantiere> cNCE_LavoroCantiereField;

        private string lV_ImponibileGNFField;

        private string lV_ImponibileContributivoField;

        private object lV_ImponibileContrSanzField;

        private string lV_ImponibileTFRField;

        private string tFR_ImponibileINPSField;

        private string oRE_MalattiaField;

        private string oRE_InfortunioField;

        private string oRE_CarenzaField;

        private string oRE_MalattiaOltreComportoField;

        private string oRE_FerieField;

        private string oREFE_FerieACField;

        private string oREFE_FerieResidueAPField;

        private string oRE_CIGField;

        private string oRECIG_MaltempoField;

        private string oRECIG_AltroField;

        private string oRECIG_OrdinariaField;

        private string oRECIG_StraordinariaField;

        private string oRECIG_DerogaField;

        private string oRECO_TotaleOreCOField;

        private string oRECO_MatrimField;

        private string oRECO_MaternField;

        private string oRECO_ServMilField;

        private string oRE_PermNonRetrField;

        private string oRE_AssIngField;

        private string oRE_RiduzOrarioField;

        private string oRE_AggiuntiveAPEField;

        private string oREAG_TotaleOreAGField;

        private string oREAG_PermSindField;

        private string oREAG_AssembSindField;

        private string oREAG_PermRetribField;

        private string oREAG_PermRetribACField;

        private string oREAG_PermRetribAPField;

        private string oREAG_MaternFacoltField;

        private string oREAG_CorsiFormField;

        private string oREAG_CorsiFormFacoltField;

        private string oREAG_CorsiFormObblField;

        private string oREAG_PermStudField;

        private string oREAG_ProvvDiscipField;

        private string oREAG_FunzElettField;

        private string oREAG_CongParentField;

        private string oREAG_ProvvAutGiudField;

        private string oREAG_FerieCollNonMatField;

        private string oREAG_DichAltreCEField;

        private string oREAG_ScioperiField;

        private string oREAG_AssIngSanzField;

        private string oREAG_AspettNonRetrField;

        private string oREAG_DonazSangueField;

        private string oREAG_L104Field;

        private string oREAG_CongStraordField;

        private string oREAG_PermLuttoField;

        private string oREAG_AspettSindacField;

        private string oREAG_VisiteMedicheField;

        private string oREAG_PermMalattiaFiglioField;

        private string oRESA_TotaleOreSanzField;

        private string oRESA_FerieSanzionabiliField;

        private string oRESA_PermNonRetrSanzField;

        private string oRESA_PermRetrSanzField;

        private string oRETOT_ResiduoOreFerieACField;

        private string oRETOT_ResiduoOreFerieAPField;

        private string oRETOT_ResiduoOrePermACField;

        private string oRETOT_ResiduoOrePermAPField;

        private string oRETOT_SegnoResiduoOreFerieACField;

        private string oRETOT_SegnoResiduoOreFerieAPField;

        private string oRETOT_SegnoResiduoOrePermACField;

        private string oRETOT_SegnoResiduoOrePermAPField;

        private string lV_AccantonGNFField;

        private string lV_AccantonGNFMalInfField;

        private string lV_AccantonRiposiAnnuiField;

        private string lV_AccantonFerieField;

        private string lV_AnticipoAccantonamentoField;

        private decimal lV_AltroAccantonamentoField;

        private bool lV_AltroAccantonamentoFieldSpecified;

        private decimal lV_GGOreAltroAccantonamentoField;

        private bool lV_GGOreAltroAccantonamentoFieldSpecified;

        private string lV_FlagGGOreAltroAccantonamentoField;

        private decimal lV_ContributoAPEField;

        private bool lV_ContributoAPEFieldSpecified;

        private decimal lV_IntegrazioneAPEField;

        private bool lV_IntegrazioneAPEFieldSpecified;

        private decimal lV_PagaFondoSanitarioNazField;

        private bool lV_PagaFondoSanitarioNazFieldSpecified;

        private decimal lV_ImponibileFondoSanitarioNazOperaioField;

        private bool lV_ImponibileFondoSanitarioNazOperaioFieldSpecified;

        private decimal lV_ImponibileFondoSanitarioNazImpiegatoField;

        private bool lV_ImponibileFondoSanitarioNazImpiegatoFieldSpecified;

        private decimal lV_OreLavorateAltreCasseField;

        private bool lV_OreLavorateAltreCasseFieldSpecified;

        private string lV_CassaIntegrazioneFondoSanitarioField;

        private decimal lV_ContributoFondoSanitarioNazField;

        private bool lV_ContributoFondoSanitarioNazFieldSpecified;

        private decimal lV_ContributoFondoSanitarioNaz201810Field;

        private bool lV_ContributoFondoSanitarioNaz201810FieldSpecified;

        private decimal lV_ContributoFondoSanitarioNaz201811Field;

        private bool lV_ContributoFondoSanitarioNaz201811FieldSpecified;

        private decimal lV_ContributoFondoSanitarioNaz201812Field;

        private bool lV_ContributoFondoSanitarioNaz201812FieldSpecified;

        private decimal lV_ContributoFondoSanitarioNaz201901Field;

        private bool lV_ContributoFondoSanitarioNaz201901FieldSpecified;

        private string[] lV_RecuperoFSNAnno1Field;

        private string[] lV_RecuperoFSNMese1Field;

        private decimal[] lV_RecuperoFSNImporto1Field;

        private string[] lV_RecuperoFSNAnno2Field;

        private string[] lV_RecuperoFSNMese2Field;

        private decimal[] lV_RecuperoFSNImporto2Field;

        private string[] lV_RecuperoFSNAnno3Field;

        private string[] lV_RecuperoFSNMese3Field;

        private decimal[] lV_RecuperoFSNImporto3Field;

        private string[] lV_RecuperoFSNAnno4Field;

        private string[] lV_RecuperoFSNMese4Field;

        private decimal[] lV_RecuperoFSNImporto4Field;

        private string[] lV_RecuperoFSNAnno5Field;

        private string[] lV_RecuperoFSNMese5Field;

        private decimal[] lV_RecuperoFSNImporto5Field;

        private string[] lV_RecuperoFSNAnno6Field;

        private string[] lV_RecuperoFSNMese6Field;

        private decimal[] lV_RecuperoFSNImporto6Field;

        private string[] lV_RecuperoFSNAnno7Field;

        private string[] lV_RecuperoFSNMese7Field;

        private decimal[] lV_RecuperoFSNImporto7Field;

        private string[] lV_RecuperoFSNAnno8Field;

        private string[] lV_RecuperoFSNMese8Field;

        private decimal[] lV_RecuperoFSNImporto8Field;

        private string[] lV_RecuperoFSNAnno9Field;

        private string[] lV_RecuperoFSNMese9Field;

        private decimal[] lV_RecuperoFSNImporto9Field;

        private string[] lV_RecuperoFSNAnno10Field;

        private string[] lV_RecuperoFSNMese10Field;

        private decimal[] lV_RecuperoFSNImporto10Field;

        private string[] lV_RecuperoFSNAnno11Field;

        private string[] lV_RecuperoFSNMese11Field;

        private decimal[] lV_RecuperoFSNImporto11Field;

        private string[] lV_RecuperoFSNAnno12Field;

        private string[] lV_RecuperoFSNMese12Field;

        private decimal[] lV_RecuperoFSNImporto12Field;

        private string pRE_AdesioneFondoField;

        private string pRE_ModalitaAdesioneField;

        private decimal pRE_PercContribLavField;

        private decimal pRE_PercTFRLavField;

        private string pRE_ContribLavoratoreField;

        private string pRE_ContribDittaField;

        private decimal pRE_ContribContrattualeField;

        private string pRE_QuotaTFRField;

        private string pRE_VersContribContrattCOOPField;

        private decimal pRE_ContribContrattCOOPField;

        private string pRE_CodiceFondoField;

        private string pRE_NumAlboCOVIPField;

        private string pRE_SceltaPrevidenzaField;

        private string pRE_DataSottoscrTFRField;

        private string pREP_AnnoDaField;

        private string pREP_MeseDaField;

        private string pREP_AnnoAField;

        private string pREP_MeseAField;

        private string pREP_ContribLavoratoreField;

        private string pREP_ContribVolontarioField;

        private string pREP_ContribDittaField;

        private decimal pREP_ContribContrattualeField;

        private string pREP_QuotaTFRField;

        private string pREP_RivalutazioneField;

        private string tFR_TFRDaVersareField;

        private string tFR_OreFigurativeField;

        private string tFR_GiorniLavorabiliField;

        private string tFR_ImportoFAPField;

        private string tFR_ImportoAumDimField;

        private string tFR_SegnoImportoADField;

        private string tFR_OreUtiliField;

        private decimal tFR_PagaOrariaField;

        private string lV_ImportoRimborsoCIGField;

        private string lV_OreTrimPrecedField;

        private string lV_SantoPatronoField;

        private object lV_NormaPremialeField;

        private string lV_NoteField;

        private System.Collections.Generic.List<CNCE_Malattia> cNCE_MalattiaField;

        private CNCE_RecupPrevCompl[] cNCE_RecupPrevComplField;

        public string LV_CodIscrizioneCE {
            get {
                return this.lV_CodIscrizioneCEField;
            }
            set {
                this.lV_CodIscrizioneCEField = value;
            }
        }

        public string LV_Cognome {
            get {
                return this.lV_CognomeField;
            }
            set {
                this.lV_CognomeField = value;
            }
        }

        public string LV_Nome {
            get {
                return this.lV_NomeField;
            }
            set {
                this.lV_NomeField = value;
            }
        }

        public string LV_CodiceFiscale {
            get {
                return this.lV_CodiceFiscaleField;
            }
            set {
                this.lV_CodiceFiscaleField = value;
            }
        }

        public string LV_RigaBis {
            get {
                return this.lV_RigaBisField;
            }
            set {
                this.lV_RigaBisField = value;
            }
        }

        public string LV_DatadiNascita {
            get {
                return this.lV_DatadiNascitaField;
            }
            set {
                this.lV_DatadiNascitaField = value;
            }
        }

        public string LV_CodComunediNascita {
            get {
                return this.lV_CodComunediNascitaField;
            }
            set {
                this.lV_CodComunediNascitaField = value;
            }
        }

        public string LV_ComunediNascita {
            get {
                return this.lV_ComunediNascitaField;
            }
            set {
                this.lV_ComunediNascitaField = value;
            }
        }

        public string LV_ProvinciadiNascita {
            get {
                return this.lV_ProvinciadiNascitaField;
            }
            set {
                this.lV_ProvinciadiNascitaField = value;
            }
        }

        public CNCE_LavoratoreLV_Sesso LV_Sesso {
            get {
                return this.lV_SessoField;
            }
            set {
                this.lV_SessoField = value;
            }
        }

        public string LV_Nazionalita {
            get {
                return this.lV_NazionalitaField;
            }
            set {
                this.lV_NazionalitaField = value;
            }
        }

        public string LV_TipoViaResidenza {
            get {
                return this.lV_TipoViaResidenzaField;
            }
            set {
                this.lV_TipoViaResidenzaField = value;
            }
        }

        public string LV_IndirizzoResidenza {
            get {
                return this.lV_IndirizzoResidenzaField;
            }
            set {
                this.lV_IndirizzoResidenzaField = value;
            }
        }

        public string LV_NumCivicoResidenza {
            get {
                return this.lV_NumCivicoResidenzaField;
            }
            set {
                this.lV_NumCivicoResidenzaField = value;
            }
        }

        public string LV_CAPResidenza {
            get {
                return this.lV_CAPResidenzaField;
            }
            set {
                this.lV_CAPResidenzaField = value;
            }
        }

        public string LV_LocalitaResidenza {
            get {
                return this.lV_LocalitaResidenzaField;
            }
            set {
                this.lV_LocalitaResidenzaField = value;
            }
        }

        public string LV_CodComuneResidenza {
            get {
                return this.lV_CodComuneResidenzaField;
            }
            set {
                this.lV_CodComuneResidenzaField = value;
            }
        }

        public string LV_ComuneResidenza {
            get {
                return this.lV_ComuneResidenzaField;
            }
            set {
                this.lV_ComuneResidenzaField = value;
            }
        }

        public string LV_ProvinciaResidenza {
            get {
                return this.lV_ProvinciaResidenzaField;
            }
            set {
                this.lV_ProvinciaResidenzaField = value;
            }
        }

        public string LV_Email {
            get {
                return this.lV_EmailField;
            }
            set {
                this.lV_EmailField = value;
            }
        }

        public string LV_Cellulare {
            get {
                return this.lV_CellulareField;
            }
            set {
                this.lV_CellulareField = value;
            }
        }

        public string LV_CodPaese {
            get {
                return this.lV_CodPaeseField;
            }
            set {
                this.lV_CodPaeseField = value;
            }
        }

        public string LV_CheckDigit {
            get {
                return this.lV_CheckDigitField;
            }
            set {
                this.lV_CheckDigitField = value;
            }
        }

        public string LV_CIN {
            get {
                return this.lV_CINField;
            }
            set {
                this.lV_CINField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_ABI {
            get {
                return this.lV_ABIField;
            }
            set {
                this.lV_ABIField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_CAB {
            get {
                return this.lV_CABField;
            }
            set {
                this.lV_CABField = value;
            }
        }

        public string LV_ContoCorrente {
            get {
                return this.lV_ContoCorrenteField;
            }
            set {
                this.lV_ContoCorrenteField = value;
            }
        }

        public string LV_LavFuoriProvincia {
            get {
                return this.lV_LavFuoriProvinciaField;
            }
            set {
                this.lV_LavFuoriProvinciaField = value;
            }
        }

        public string LV_AltraCassa {
            get {
                return this.lV_AltraCassaField;
            }
            set {
                this.lV_AltraCassaField = value;
            }
        }

        public string LV_DataAssunzione {
            get {
                return this.lV_DataAssunzioneField;
            }
            set {
                this.lV_DataAssunzioneField = value;
            }
        }

        public string LV_TipoAssunzione {
            get {
                return this.lV_TipoAssunzioneField;
            }
            set {
                this.lV_TipoAssunzioneField = value;
            }
        }

        public CNCE_LavoratoreLV_TipoOccupazione LV_TipoOccupazione {
            get {
                return this.lV_TipoOccupazioneField;
            }
            set {
                this.lV_TipoOccupazioneField = value;
            }
        }

        public string LV_EsenzLimitiCCNL {
            get {
                return this.lV_EsenzLimitiCCNLField;
            }
            set {
                this.lV_EsenzLimitiCCNLField = value;
            }
        }

        public string LV_SpecificaRapporto {
            get {
                return this.lV_SpecificaRapportoField;
            }
            set {
                this.lV_SpecificaRapportoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_GiornoCessazione {
            get {
                return this.lV_GiornoCessazioneField;
            }
            set {
                this.lV_GiornoCessazioneField = value;
            }
        }

        public string LV_TipoCessazione {
            get {
                return this.lV_TipoCessazioneField;
            }
            set {
                this.lV_TipoCessazioneField = value;
            }
        }

        public string LV_CodiceQualifica {
            get {
                return this.lV_CodiceQualificaField;
            }
            set {
                this.lV_CodiceQualificaField = value;
            }
        }

        public string LV_CodiceSemestreApprendistato {
            get {
                return this.lV_CodiceSemestreApprendistatoField;
            }
            set {
                this.lV_CodiceSemestreApprendistatoField = value;
            }
        }

        public string LV_CodiceMansione {
            get {
                return this.lV_CodiceMansioneField;
            }
            set {
                this.lV_CodiceMansioneField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_OreSettimanali {
            get {
                return this.lV_OreSettimanaliField;
            }
            set {
                this.lV_OreSettimanaliField = value;
            }
        }

        public decimal LV_PercPartTime {
            get {
                return this.lV_PercPartTimeField;
            }
            set {
                this.lV_PercPartTimeField = value;
            }
        }

        public decimal LV_PagaOraria {
            get {
                return this.lV_PagaOrariaField;
            }
            set {
                this.lV_PagaOrariaField = value;
            }
        }

        public decimal LV_SuperminimoOrario {
            get {
                return this.lV_SuperminimoOrarioField;
            }
            set {
                this.lV_SuperminimoOrarioField = value;
            }
        }

        public decimal LV_MaggCaposquadra {
            get {
                return this.lV_MaggCaposquadraField;
            }
            set {
                this.lV_MaggCaposquadraField = value;
            }
        }

        public decimal LV_Cottimo {
            get {
                return this.lV_CottimoField;
            }
            set {
                this.lV_CottimoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_SuperminimoMensile {
            get {
                return this.lV_SuperminimoMensileField;
            }
            set {
                this.lV_SuperminimoMensileField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("CNCE_LavoroCantiere", Namespace="http://mut.cnce.it/schemas/denunce/LavoroCantiere")]
        public System.Collections.Generic.List<CNCE_LavoroCantiere> CNCE_LavoroCantiere {
            get {
                return this.cNCE_LavoroCantiereField;
            }
            set {
                this.cNCE_LavoroCantiereField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_ImponibileGNF {
            get {
                return this.lV_ImponibileGNFField;
            }
            set {
                this.lV_ImponibileGNFField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_ImponibileContributivo {
            get {
                return this.lV_ImponibileContributivoField;
            }
            set {
                this.lV_ImponibileContributivoField = value;
            }
        }

        public object LV_ImponibileContrSanz {
            get {
                return this.lV_ImponibileContrSanzField;
            }
            set {
                this.lV_ImponibileContrSanzField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_ImponibileTFR {
            get {
                return this.lV_ImponibileTFRField;
            }
            set {
                this.lV_ImponibileTFRField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TFR_ImponibileINPS {
            get {
                return this.tFR_ImponibileINPSField;
            }
            set {
                this.tFR_ImponibileINPSField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_Malattia {
            get {
                return this.oRE_MalattiaField;
            }
            set {
                this.oRE_MalattiaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_Infortunio {
            get {
                return this.oRE_InfortunioField;
            }
            set {
                this.oRE_InfortunioField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_Carenza {
            get {
                return this.oRE_CarenzaField;
            }
            set {
                this.oRE_CarenzaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_MalattiaOltreComporto {
            get {
                return this.oRE_MalattiaOltreComportoField;
            }
            set {
                this.oRE_MalattiaOltreComportoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_Ferie {
            get {
                return this.oRE_FerieField;
            }
            set {
                this.oRE_FerieField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREFE_FerieAC {
            get {
                return this.oREFE_FerieACField;
            }
            set {
                this.oREFE_FerieACField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREFE_FerieResidueAP {
            get {
                return this.oREFE_FerieResidueAPField;
            }
            set {
                this.oREFE_FerieResidueAPField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_CIG {
            get {
                return this.oRE_CIGField;
            }
            set {
                this.oRE_CIGField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECIG_Maltempo {
            get {
                return this.oRECIG_MaltempoField;
            }
            set {
                this.oRECIG_MaltempoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECIG_Altro {
            get {
                return this.oRECIG_AltroField;
            }
            set {
                this.oRECIG_AltroField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECIG_Ordinaria {
            get {
                return this.oRECIG_OrdinariaField;
            }
            set {
                this.oRECIG_OrdinariaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECIG_Straordinaria {
            get {
                return this.oRECIG_StraordinariaField;
            }
            set {
                this.oRECIG_StraordinariaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECIG_Deroga {
            get {
                return this.oRECIG_DerogaField;
            }
            set {
                this.oRECIG_DerogaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECO_TotaleOreCO {
            get {
                return this.oRECO_TotaleOreCOField;
            }
            set {
                this.oRECO_TotaleOreCOField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECO_Matrim {
            get {
                return this.oRECO_MatrimField;
            }
            set {
                this.oRECO_MatrimField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECO_Matern {
            get {
                return this.oRECO_MaternField;
            }
            set {
                this.oRECO_MaternField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORECO_ServMil {
            get {
                return this.oRECO_ServMilField;
            }
            set {
                this.oRECO_ServMilField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_PermNonRetr {
            get {
                return this.oRE_PermNonRetrField;
            }
            set {
                this.oRE_PermNonRetrField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_AssIng {
            get {
                return this.oRE_AssIngField;
            }
            set {
                this.oRE_AssIngField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_RiduzOrario {
            get {
                return this.oRE_RiduzOrarioField;
            }
            set {
                this.oRE_RiduzOrarioField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORE_AggiuntiveAPE {
            get {
                return this.oRE_AggiuntiveAPEField;
            }
            set {
                this.oRE_AggiuntiveAPEField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_TotaleOreAG {
            get {
                return this.oREAG_TotaleOreAGField;
            }
            set {
                this.oREAG_TotaleOreAGField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_PermSind {
            get {
                return this.oREAG_PermSindField;
            }
            set {
                this.oREAG_PermSindField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_AssembSind {
            get {
                return this.oREAG_AssembSindField;
            }
            set {
                this.oREAG_AssembSindField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_PermRetrib {
            get {
                return this.oREAG_PermRetribField;
            }
            set {
                this.oREAG_PermRetribField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_PermRetribAC {
            get {
                return this.oREAG_PermRetribACField;
            }
            set {
                this.oREAG_PermRetribACField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_PermRetribAP {
            get {
                return this.oREAG_PermRetribAPField;
            }
            set {
                this.oREAG_PermRetribAPField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_MaternFacolt {
            get {
                return this.oREAG_MaternFacoltField;
            }
            set {
                this.oREAG_MaternFacoltField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_CorsiForm {
            get {
                return this.oREAG_CorsiFormField;
            }
            set {
                this.oREAG_CorsiFormField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_CorsiFormFacolt {
            get {
                return this.oREAG_CorsiFormFacoltField;
            }
            set {
                this.oREAG_CorsiFormFacoltField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_CorsiFormObbl {
            get {
                return this.oREAG_CorsiFormObblField;
            }
            set {
                this.oREAG_CorsiFormObblField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_PermStud {
            get {
                return this.oREAG_PermStudField;
            }
            set {
                this.oREAG_PermStudField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_ProvvDiscip {
            get {
                return this.oREAG_ProvvDiscipField;
            }
            set {
                this.oREAG_ProvvDiscipField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_FunzElett {
            get {
                return this.oREAG_FunzElettField;
            }
            set {
                this.oREAG_FunzElettField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_CongParent {
            get {
                return this.oREAG_CongParentField;
            }
            set {
                this.oREAG_CongParentField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_ProvvAutGiud {
            get {
                return this.oREAG_ProvvAutGiudField;
            }
            set {
                this.oREAG_ProvvAutGiudField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_FerieCollNonMat {
            get {
                return this.oREAG_FerieCollNonMatField;
            }
            set {
                this.oREAG_FerieCollNonMatField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_DichAltreCE {
            get {
                return this.oREAG_DichAltreCEField;
            }
            set {
                this.oREAG_DichAltreCEField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_Scioperi {
            get {
                return this.oREAG_ScioperiField;
            }
            set {
                this.oREAG_ScioperiField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_AssIngSanz {
            get {
                return this.oREAG_AssIngSanzField;
            }
            set {
                this.oREAG_AssIngSanzField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_AspettNonRetr {
            get {
                return this.oREAG_AspettNonRetrField;
            }
            set {
                this.oREAG_AspettNonRetrField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_DonazSangue {
            get {
                return this.oREAG_DonazSangueField;
            }
            set {
                this.oREAG_DonazSangueField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_L104 {
            get {
                return this.oREAG_L104Field;
            }
            set {
                this.oREAG_L104Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_CongStraord {
            get {
                return this.oREAG_CongStraordField;
            }
            set {
                this.oREAG_CongStraordField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_PermLutto {
            get {
                return this.oREAG_PermLuttoField;
            }
            set {
                this.oREAG_PermLuttoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_AspettSindac {
            get {
                return this.oREAG_AspettSindacField;
            }
            set {
                this.oREAG_AspettSindacField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_VisiteMediche {
            get {
                return this.oREAG_VisiteMedicheField;
            }
            set {
                this.oREAG_VisiteMedicheField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OREAG_PermMalattiaFiglio {
            get {
                return this.oREAG_PermMalattiaFiglioField;
            }
            set {
                this.oREAG_PermMalattiaFiglioField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORESA_TotaleOreSanz {
            get {
                return this.oRESA_TotaleOreSanzField;
            }
            set {
                this.oRESA_TotaleOreSanzField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORESA_FerieSanzionabili {
            get {
                return this.oRESA_FerieSanzionabiliField;
            }
            set {
                this.oRESA_FerieSanzionabiliField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORESA_PermNonRetrSanz {
            get {
                return this.oRESA_PermNonRetrSanzField;
            }
            set {
                this.oRESA_PermNonRetrSanzField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORESA_PermRetrSanz {
            get {
                return this.oRESA_PermRetrSanzField;
            }
            set {
                this.oRESA_PermRetrSanzField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORETOT_ResiduoOreFerieAC {
            get {
                return this.oRETOT_ResiduoOreFerieACField;
            }
            set {
                this.oRETOT_ResiduoOreFerieACField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORETOT_ResiduoOreFerieAP {
            get {
                return this.oRETOT_ResiduoOreFerieAPField;
            }
            set {
                this.oRETOT_ResiduoOreFerieAPField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORETOT_ResiduoOrePermAC {
            get {
                return this.oRETOT_ResiduoOrePermACField;
            }
            set {
                this.oRETOT_ResiduoOrePermACField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ORETOT_ResiduoOrePermAP {
            get {
                return this.oRETOT_ResiduoOrePermAPField;
            }
            set {
                this.oRETOT_ResiduoOrePermAPField = value;
            }
        }

        public string ORETOT_SegnoResiduoOreFerieAC {
            get {
                return this.oRETOT_SegnoResiduoOreFerieACField;
            }
            set {
                this.oRETOT_SegnoResiduoOreFerieACField = value;
            }
        }

        public string ORETOT_SegnoResiduoOreFerieAP {
            get {
                return this.oRETOT_SegnoResiduoOreFerieAPField;
            }
            set {
                this.oRETOT_SegnoResiduoOreFerieAPField = value;
            }
        }

        public string ORETOT_SegnoResiduoOrePermAC {
            get {
                return this.oRETOT_SegnoResiduoOrePermACField;
            }
            set {
                this.oRETOT_SegnoResiduoOrePermACField = value;
            }
        }

        public string ORETOT_SegnoResiduoOrePermAP {
            get {
                return this.oRETOT_SegnoResiduoOrePermAPField;
            }
            set {
                this.oRETOT_SegnoResiduoOrePermAPField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_AccantonGNF {
            get {
                return this.lV_AccantonGNFField;
            }
            set {
                this.lV_AccantonGNFField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_AccantonGNFMalInf {
            get {
                return this.lV_AccantonGNFMalInfField;
            }
            set {
                this.lV_AccantonGNFMalInfField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_AccantonRiposiAnnui {
            get {
                return this.lV_AccantonRiposiAnnuiField;
            }
            set {
                this.lV_AccantonRiposiAnnuiField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_AccantonFerie {
            get {
                return this.lV_AccantonFerieField;
            }
            set {
                this.lV_AccantonFerieField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_AnticipoAccantonamento {
            get {
                return this.lV_AnticipoAccantonamentoField;
            }
            set {
                this.lV_AnticipoAccantonamentoField = value;
            }
        }

        public decimal LV_AltroAccantonamento {
            get {
                return this.lV_AltroAccantonamentoField;
            }
            set {
                this.lV_AltroAccantonamentoField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_AltroAccantonamentoSpecified {
            get {
                return this.lV_AltroAccantonamentoFieldSpecified;
            }
            set {
                this.lV_AltroAccantonamentoFieldSpecified = value;
            }
        }

        public decimal LV_GGOreAltroAccantonamento {
            get {
                return this.lV_GGOreAltroAccantonamentoField;
            }
            set {
                this.lV_GGOreAltroAccantonamentoField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_GGOreAltroAccantonamentoSpecified {
            get {
                return this.lV_GGOreAltroAccantonamentoFieldSpecified;
            }
            set {
                this.lV_GGOreAltroAccantonamentoFieldSpecified = value;
            }
        }

        public string LV_FlagGGOreAltroAccantonamento {
            get {
                return this.lV_FlagGGOreAltroAccantonamentoField;
            }
            set {
                this.lV_FlagGGOreAltroAccantonamentoField = value;
            }
        }

        public decimal LV_ContributoAPE {
            get {
                return this.lV_ContributoAPEField;
            }
            set {
                this.lV_ContributoAPEField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_ContributoAPESpecified {
            get {
                return this.lV_ContributoAPEFieldSpecified;
            }
            set {
                this.lV_ContributoAPEFieldSpecified = value;
            }
        }

        public decimal LV_IntegrazioneAPE {
            get {
                return this.lV_IntegrazioneAPEField;
            }
            set {
                this.lV_IntegrazioneAPEField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_IntegrazioneAPESpecified {
            get {
                return this.lV_IntegrazioneAPEFieldSpecified;
            }
            set {
                this.lV_IntegrazioneAPEFieldSpecified = value;
            }
        }

        public decimal LV_PagaFondoSanitarioNaz {
            get {
                return this.lV_PagaFondoSanitarioNazField;
            }
            set {
                this.lV_PagaFondoSanitarioNazField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_PagaFondoSanitarioNazSpecified {
            get {
                return this.lV_PagaFondoSanitarioNazFieldSpecified;
            }
            set {
                this.lV_PagaFondoSanitarioNazFieldSpecified = value;
            }
        }

        public decimal LV_ImponibileFondoSanitarioNazOperaio {
            get {
                return this.lV_ImponibileFondoSanitarioNazOperaioField;
            }
            set {
                this.lV_ImponibileFondoSanitarioNazOperaioField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_ImponibileFondoSanitarioNazOperaioSpecified {
            get {
                return this.lV_ImponibileFondoSanitarioNazOperaioFieldSpecified;
            }
            set {
                this.lV_ImponibileFondoSanitarioNazOperaioFieldSpecified = value;
            }
        }

        public decimal LV_ImponibileFondoSanitarioNazImpiegato {
            get {
                return this.lV_ImponibileFondoSanitarioNazImpiegatoField;
            }
            set {
                this.lV_ImponibileFondoSanitarioNazImpiegatoField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_ImponibileFondoSanitarioNazImpiegatoSpecified {
            get {
                return this.lV_ImponibileFondoSanitarioNazImpiegatoFieldSpecified;
            }
            set {
                this.lV_ImponibileFondoSanitarioNazImpiegatoFieldSpecified = value;
            }
        }

        public decimal LV_OreLavorateAltreCasse {
            get {
                return this.lV_OreLavorateAltreCasseField;
            }
            set {
                this.lV_OreLavorateAltreCasseField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_OreLavorateAltreCasseSpecified {
            get {
                return this.lV_OreLavorateAltreCasseFieldSpecified;
            }
            set {
                this.lV_OreLavorateAltreCasseFieldSpecified = value;
            }
        }

        public string LV_CassaIntegrazioneFondoSanitario {
            get {
                return this.lV_CassaIntegrazioneFondoSanitarioField;
            }
            set {
                this.lV_CassaIntegrazioneFondoSanitarioField = value;
            }
        }

        public decimal LV_ContributoFondoSanitarioNaz {
            get {
                return this.lV_ContributoFondoSanitarioNazField;
            }
            set {
                this.lV_ContributoFondoSanitarioNazField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_ContributoFondoSanitarioNazSpecified {
            get {
                return this.lV_ContributoFondoSanitarioNazFieldSpecified;
            }
            set {
                this.lV_ContributoFondoSanitarioNazFieldSpecified = value;
            }
        }

        public decimal LV_ContributoFondoSanitarioNaz201810 {
            get {
                return this.lV_ContributoFondoSanitarioNaz201810Field;
            }
            set {
                this.lV_ContributoFondoSanitarioNaz201810Field = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_ContributoFondoSanitarioNaz201810Specified {
            get {
                return this.lV_ContributoFondoSanitarioNaz201810FieldSpecified;
            }
            set {
                this.lV_ContributoFondoSanitarioNaz201810FieldSpecified = value;
            }
        }

        public decimal LV_ContributoFondoSanitarioNaz201811 {
            get {
                return this.lV_ContributoFondoSanitarioNaz201811Field;
            }
            set {
                this.lV_ContributoFondoSanitarioNaz201811Field = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_ContributoFondoSanitarioNaz201811Specified {
            get {
                return this.lV_ContributoFondoSanitarioNaz201811FieldSpecified;
            }
            set {
                this.lV_ContributoFondoSanitarioNaz201811FieldSpecified = value;
            }
        }

        public decimal LV_ContributoFondoSanitarioNaz201812 {
            get {
                return this.lV_ContributoFondoSanitarioNaz201812Field;
            }
            set {
                this.lV_ContributoFondoSanitarioNaz201812Field = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_ContributoFondoSanitarioNaz201812Specified {
            get {
                return this.lV_ContributoFondoSanitarioNaz201812FieldSpecified;
            }
            set {
                this.lV_ContributoFondoSanitarioNaz201812FieldSpecified = value;
            }
        }

        public decimal LV_ContributoFondoSanitarioNaz201901 {
            get {
                return this.lV_ContributoFondoSanitarioNaz201901Field;
            }
            set {
                this.lV_ContributoFondoSanitarioNaz201901Field = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool LV_ContributoFondoSanitarioNaz201901Specified {
            get {
                return this.lV_ContributoFondoSanitarioNaz201901FieldSpecified;
            }
            set {
                this.lV_ContributoFondoSanitarioNaz201901FieldSpecified = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno1", DataType="integer")]
        public string[] LV_RecuperoFSNAnno1 {
            get {
                return this.lV_RecuperoFSNAnno1Field;
            }
            set {
                this.lV_RecuperoFSNAnno1Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese1", DataType="integer")]
        public string[] LV_RecuperoFSNMese1 {
            get {
                return this.lV_RecuperoFSNMese1Field;
            }
            set {
                this.lV_RecuperoFSNMese1Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto1")]
        public decimal[] LV_RecuperoFSNImporto1 {
            get {
                return this.lV_RecuperoFSNImporto1Field;
            }
            set {
                this.lV_RecuperoFSNImporto1Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno2", DataType="integer")]
        public string[] LV_RecuperoFSNAnno2 {
            get {
                return this.lV_RecuperoFSNAnno2Field;
            }
            set {
                this.lV_RecuperoFSNAnno2Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese2", DataType="integer")]
        public string[] LV_RecuperoFSNMese2 {
            get {
                return this.lV_RecuperoFSNMese2Field;
            }
            set {
                this.lV_RecuperoFSNMese2Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto2")]
        public decimal[] LV_RecuperoFSNImporto2 {
            get {
                return this.lV_RecuperoFSNImporto2Field;
            }
            set {
                this.lV_RecuperoFSNImporto2Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno3", DataType="integer")]
        public string[] LV_RecuperoFSNAnno3 {
            get {
                return this.lV_RecuperoFSNAnno3Field;
            }
            set {
                this.lV_RecuperoFSNAnno3Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese3", DataType="integer")]
        public string[] LV_RecuperoFSNMese3 {
            get {
                return this.lV_RecuperoFSNMese3Field;
            }
            set {
                this.lV_RecuperoFSNMese3Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto3")]
        public decimal[] LV_RecuperoFSNImporto3 {
            get {
                return this.lV_RecuperoFSNImporto3Field;
            }
            set {
                this.lV_RecuperoFSNImporto3Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno4", DataType="integer")]
        public string[] LV_RecuperoFSNAnno4 {
            get {
                return this.lV_RecuperoFSNAnno4Field;
            }
            set {
                this.lV_RecuperoFSNAnno4Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese4", DataType="integer")]
        public string[] LV_RecuperoFSNMese4 {
            get {
                return this.lV_RecuperoFSNMese4Field;
            }
            set {
                this.lV_RecuperoFSNMese4Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto4")]
        public decimal[] LV_RecuperoFSNImporto4 {
            get {
                return this.lV_RecuperoFSNImporto4Field;
            }
            set {
                this.lV_RecuperoFSNImporto4Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno5", DataType="integer")]
        public string[] LV_RecuperoFSNAnno5 {
            get {
                return this.lV_RecuperoFSNAnno5Field;
            }
            set {
                this.lV_RecuperoFSNAnno5Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese5", DataType="integer")]
        public string[] LV_RecuperoFSNMese5 {
            get {
                return this.lV_RecuperoFSNMese5Field;
            }
            set {
                this.lV_RecuperoFSNMese5Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto5")]
        public decimal[] LV_RecuperoFSNImporto5 {
            get {
                return this.lV_RecuperoFSNImporto5Field;
            }
            set {
                this.lV_RecuperoFSNImporto5Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno6", DataType="integer")]
        public string[] LV_RecuperoFSNAnno6 {
            get {
                return this.lV_RecuperoFSNAnno6Field;
            }
            set {
                this.lV_RecuperoFSNAnno6Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese6", DataType="integer")]
        public string[] LV_RecuperoFSNMese6 {
            get {
                return this.lV_RecuperoFSNMese6Field;
            }
            set {
                this.lV_RecuperoFSNMese6Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto6")]
        public decimal[] LV_RecuperoFSNImporto6 {
            get {
                return this.lV_RecuperoFSNImporto6Field;
            }
            set {
                this.lV_RecuperoFSNImporto6Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno7", DataType="integer")]
        public string[] LV_RecuperoFSNAnno7 {
            get {
                return this.lV_RecuperoFSNAnno7Field;
            }
            set {
                this.lV_RecuperoFSNAnno7Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese7", DataType="integer")]
        public string[] LV_RecuperoFSNMese7 {
            get {
                return this.lV_RecuperoFSNMese7Field;
            }
            set {
                this.lV_RecuperoFSNMese7Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto7")]
        public decimal[] LV_RecuperoFSNImporto7 {
            get {
                return this.lV_RecuperoFSNImporto7Field;
            }
            set {
                this.lV_RecuperoFSNImporto7Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno8", DataType="integer")]
        public string[] LV_RecuperoFSNAnno8 {
            get {
                return this.lV_RecuperoFSNAnno8Field;
            }
            set {
                this.lV_RecuperoFSNAnno8Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese8", DataType="integer")]
        public string[] LV_RecuperoFSNMese8 {
            get {
                return this.lV_RecuperoFSNMese8Field;
            }
            set {
                this.lV_RecuperoFSNMese8Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto8")]
        public decimal[] LV_RecuperoFSNImporto8 {
            get {
                return this.lV_RecuperoFSNImporto8Field;
            }
            set {
                this.lV_RecuperoFSNImporto8Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno9", DataType="integer")]
        public string[] LV_RecuperoFSNAnno9 {
            get {
                return this.lV_RecuperoFSNAnno9Field;
            }
            set {
                this.lV_RecuperoFSNAnno9Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese9", DataType="integer")]
        public string[] LV_RecuperoFSNMese9 {
            get {
                return this.lV_RecuperoFSNMese9Field;
            }
            set {
                this.lV_RecuperoFSNMese9Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto9")]
        public decimal[] LV_RecuperoFSNImporto9 {
            get {
                return this.lV_RecuperoFSNImporto9Field;
            }
            set {
                this.lV_RecuperoFSNImporto9Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno10", DataType="integer")]
        public string[] LV_RecuperoFSNAnno10 {
            get {
                return this.lV_RecuperoFSNAnno10Field;
            }
            set {
                this.lV_RecuperoFSNAnno10Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese10", DataType="integer")]
        public string[] LV_RecuperoFSNMese10 {
            get {
                return this.lV_RecuperoFSNMese10Field;
            }
            set {
                this.lV_RecuperoFSNMese10Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto10")]
        public decimal[] LV_RecuperoFSNImporto10 {
            get {
                return this.lV_RecuperoFSNImporto10Field;
            }
            set {
                this.lV_RecuperoFSNImporto10Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno11", DataType="integer")]
        public string[] LV_RecuperoFSNAnno11 {
            get {
                return this.lV_RecuperoFSNAnno11Field;
            }
            set {
                this.lV_RecuperoFSNAnno11Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese11", DataType="integer")]
        public string[] LV_RecuperoFSNMese11 {
            get {
                return this.lV_RecuperoFSNMese11Field;
            }
            set {
                this.lV_RecuperoFSNMese11Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto11")]
        public decimal[] LV_RecuperoFSNImporto11 {
            get {
                return this.lV_RecuperoFSNImporto11Field;
            }
            set {
                this.lV_RecuperoFSNImporto11Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNAnno12", DataType="integer")]
        public string[] LV_RecuperoFSNAnno12 {
            get {
                return this.lV_RecuperoFSNAnno12Field;
            }
            set {
                this.lV_RecuperoFSNAnno12Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNMese12", DataType="integer")]
        public string[] LV_RecuperoFSNMese12 {
            get {
                return this.lV_RecuperoFSNMese12Field;
            }
            set {
                this.lV_RecuperoFSNMese12Field = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("LV_RecuperoFSNImporto12")]
        public decimal[] LV_RecuperoFSNImporto12 {
            get {
                return this.lV_RecuperoFSNImporto12Field;
            }
            set {
                this.lV_RecuperoFSNImporto12Field = value;
            }
        }

        public string PRE_AdesioneFondo {
            get {
                return this.pRE_AdesioneFondoField;
            }
            set {
                this.pRE_AdesioneFondoField = value;
            }
        }

        public string PRE_ModalitaAdesione {
            get {
                return this.pRE_ModalitaAdesioneField;
            }
            set {
                this.pRE_ModalitaAdesioneField = value;
            }
        }

        public decimal PRE_PercContribLav {
            get {
                return this.pRE_PercContribLavField;
            }
            set {
                this.pRE_PercContribLavField = value;
            }
        }

        public decimal PRE_PercTFRLav {
            get {
                return this.pRE_PercTFRLavField;
            }
            set {
                this.pRE_PercTFRLavField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRE_ContribLavoratore {
            get {
                return this.pRE_ContribLavoratoreField;
            }
            set {
                this.pRE_ContribLavoratoreField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRE_ContribDitta {
            get {
                return this.pRE_ContribDittaField;
            }
            set {
                this.pRE_ContribDittaField = value;
            }
        }

        public decimal PRE_ContribContrattuale {
            get {
                return this.pRE_ContribContrattualeField;
            }
            set {
                this.pRE_ContribContrattualeField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRE_QuotaTFR {
            get {
                return this.pRE_QuotaTFRField;
            }
            set {
                this.pRE_QuotaTFRField = value;
            }
        }

        public string PRE_VersContribContrattCOOP {
            get {
                return this.pRE_VersContribContrattCOOPField;
            }
            set {
                this.pRE_VersContribContrattCOOPField = value;
            }
        }

        public decimal PRE_ContribContrattCOOP {
            get {
                return this.pRE_ContribContrattCOOPField;
            }
            set {
                this.pRE_ContribContrattCOOPField = value;
            }
        }

        public string PRE_CodiceFondo {
            get {
                return this.pRE_CodiceFondoField;
            }
            set {
                this.pRE_CodiceFondoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRE_NumAlboCOVIP {
            get {
                return this.pRE_NumAlboCOVIPField;
            }
            set {
                this.pRE_NumAlboCOVIPField = value;
            }
        }

        public string PRE_SceltaPrevidenza {
            get {
                return this.pRE_SceltaPrevidenzaField;
            }
            set {
                this.pRE_SceltaPrevidenzaField = value;
            }
        }

        public string PRE_DataSottoscrTFR {
            get {
                return this.pRE_DataSottoscrTFRField;
            }
            set {
                this.pRE_DataSottoscrTFRField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_AnnoDa {
            get {
                return this.pREP_AnnoDaField;
            }
            set {
                this.pREP_AnnoDaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_MeseDa {
            get {
                return this.pREP_MeseDaField;
            }
            set {
                this.pREP_MeseDaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_AnnoA {
            get {
                return this.pREP_AnnoAField;
            }
            set {
                this.pREP_AnnoAField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_MeseA {
            get {
                return this.pREP_MeseAField;
            }
            set {
                this.pREP_MeseAField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_ContribLavoratore {
            get {
                return this.pREP_ContribLavoratoreField;
            }
            set {
                this.pREP_ContribLavoratoreField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_ContribVolontario {
            get {
                return this.pREP_ContribVolontarioField;
            }
            set {
                this.pREP_ContribVolontarioField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_ContribDitta {
            get {
                return this.pREP_ContribDittaField;
            }
            set {
                this.pREP_ContribDittaField = value;
            }
        }

        public decimal PREP_ContribContrattuale {
            get {
                return this.pREP_ContribContrattualeField;
            }
            set {
                this.pREP_ContribContrattualeField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_QuotaTFR {
            get {
                return this.pREP_QuotaTFRField;
            }
            set {
                this.pREP_QuotaTFRField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PREP_Rivalutazione {
            get {
                return this.pREP_RivalutazioneField;
            }
            set {
                this.pREP_RivalutazioneField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TFR_TFRDaVersare {
            get {
                return this.tFR_TFRDaVersareField;
            }
            set {
                this.tFR_TFRDaVersareField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TFR_OreFigurative {
            get {
                return this.tFR_OreFigurativeField;
            }
            set {
                this.tFR_OreFigurativeField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TFR_GiorniLavorabili {
            get {
                return this.tFR_GiorniLavorabiliField;
            }
            set {
                this.tFR_GiorniLavorabiliField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TFR_ImportoFAP {
            get {
                return this.tFR_ImportoFAPField;
            }
            set {
                this.tFR_ImportoFAPField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TFR_ImportoAumDim {
            get {
                return this.tFR_ImportoAumDimField;
            }
            set {
                this.tFR_ImportoAumDimField = value;
            }
        }

        public string TFR_SegnoImportoAD {
            get {
                return this.tFR_SegnoImportoADField;
            }
            set {
                this.tFR_SegnoImportoADField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TFR_OreUtili {
            get {
                return this.tFR_OreUtiliField;
            }
            set {
                this.tFR_OreUtiliField = value;
            }
        }

        public decimal TFR_PagaOraria {
            get {
                return this.tFR_PagaOrariaField;
            }
            set {
                this.tFR_PagaOrariaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_ImportoRimborsoCIG {
            get {
                return this.lV_ImportoRimborsoCIGField;
            }
            set {
                this.lV_ImportoRimborsoCIGField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LV_OreTrimPreced {
            get {
                return this.lV_OreTrimPrecedField;
            }
            set {
                this.lV_OreTrimPrecedField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string LV_SantoPatrono {
            get {
                return this.lV_SantoPatronoField;
            }
            set {
                this.lV_SantoPatronoField = value;
            }
        }

        public object LV_NormaPremiale {
            get {
                return this.lV_NormaPremialeField;
            }
            set {
                this.lV_NormaPremialeField = value;
            }
        }

        public string LV_Note {
            get {
                return this.lV_NoteField;
            }
            set {
                this.lV_NoteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("CNCE_Malattia", Namespace="http://mut.cnce.it/schemas/denunce/malattia")]
        public System.Collections.Generic.List<CNCE_Malattia> CNCE_Malattia {
            get {
                return this.cNCE_MalattiaField;
            }
            set {
                this.cNCE_MalattiaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute("CNCE_RecupPrevCompl", Namespace="http://mut.cnce.it/schemas/denunce/recupPrevCompl")]
        public CNCE_RecupPrevCompl[] CNCE_RecupPrevCompl {
            get {
                return this.cNCE_RecupPrevComplField;
            }
            set {
                this.cNCE_RecupPrevComplField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/lavoratore")]
    public enum CNCE_LavoratoreLV_Sesso {
        
        M,
        
        F,
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/lavoratore")]
    public enum CNCE_LavoratoreLV_TipoOccupazione {
        
        F,
        
        P,
    }
}
