namespace Edilizia.Model {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/denuncia")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/denuncia", IsNullable=false)]
    public partial class CNCE_Denuncia {
        
        private string cassaEdileDestField;
        
        private string codiceImpresaField;
        
        private string annoDenunciaField;
        
        private string meseDenunciaField;
        
        private string sequenzaDenunciaField;
        
        private string sO_CAPField;
        
        private string sO_TipoViaField;
        
        private string sO_IndirizzoField;
        
        private string sO_NumeroCivicoField;
        
        private string sO_LocalitaField;
        
        private string sO_CodiceComuneField;
        
        private string sO_ComuneField;
        
        private string sO_ProvinciaField;
        
        private string sO_EmailField;
        
        private string sO_TelefonoField;
        
        private string sO_FaxField;
        
        private string sO_EmailPECField;
        
        private string sL_CAPField;
        
        private string sL_TipoViaField;
        
        private string sL_IndirizzoField;
        
        private string sL_NumeroCivicoField;
        
        private string sL_LocalitaField;
        
        private string sL_CodiceComuneField;
        
        private string sL_ComuneField;
        
        private string sL_ProvinciaField;
        
        private string sL_EmailField;
        
        private string sL_TelefonoField;
        
        private string sL_FaxField;
        
        private string sL_EmailPECField;
        
        private string iM_CodPaeseField;
        
        private string iM_CheckDigitField;
        
        private string iM_CINField;
        
        private string iM_ABIField;
        
        private string iM_CABField;
        
        private string iM_ContoCorrenteField;
        
        private string codiceFiscaleField;
        
        private string partitaIVAField;
        
        private string ragionprineVaneField;
        
        private CNCE_DenunciaCCNLApplicato cCNLApplicatoField;
        
        private string dE_SituazioneDenunciaField;
        
        private string dE_GiornoSituazioneField;
        
        private string dE_TotDipImpresaField;
        
        private string dE_TotOpeIndetermField;
        
        private int dE_TotOpePTField;
        
        private bool dE_TotOpePTFieldSpecified;
        
        private string codiceINAILField;
        
        private string codiceINPSField;
        
        private string numeroIscrCCIAAField;
        
        private string codiceOrdinamentoField;
        
        private string codiceConsulenteField;
        
        private string codiceFiscaleConsulenteField;
        
        private object referenteCompilField;
        
        private object telefonoCompilField;
        
        private object emailCompilField;
        
        private object emailPECCompilField;
        
        private string totaleCantieriField;
        
        private string totaleLavoratoriField;
        
        private System.Collections.Generic.List<CNCE_Cantiere> cNCE_CantiereField;
        
        private System.Collections.Generic.List<CNCE_Lavoratore> cNCE_LavoratoreField;
        
        private CNCE_LavoratoreNonDipendente[] cNCE_LavoratoreNonDipendenteField;
        
        private CNCE_Riepilogo cNCE_RiepilogoField;
        
        public string CassaEdileDest {
            get {
                return this.cassaEdileDestField;
            }
            set {
                this.cassaEdileDestField = value;
            }
        }
        
        public string CodiceImpresa {
            get {
                return this.codiceImpresaField;
            }
            set {
                this.codiceImpresaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string AnnoDenuncia {
            get {
                return this.annoDenunciaField;
            }
            set {
                this.annoDenunciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string MeseDenuncia {
            get {
                return this.meseDenunciaField;
            }
            set {
                this.meseDenunciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string SequenzaDenuncia {
            get {
                return this.sequenzaDenunciaField;
            }
            set {
                this.sequenzaDenunciaField = value;
            }
        }
        
        public string SO_CAP {
            get {
                return this.sO_CAPField;
            }
            set {
                this.sO_CAPField = value;
            }
        }
        
        public string SO_TipoVia {
            get {
                return this.sO_TipoViaField;
            }
            set {
                this.sO_TipoViaField = value;
            }
        }
        
        public string SO_Indirizzo {
            get {
                return this.sO_IndirizzoField;
            }
            set {
                this.sO_IndirizzoField = value;
            }
        }
        
        public string SO_NumeroCivico {
            get {
                return this.sO_NumeroCivicoField;
            }
            set {
                this.sO_NumeroCivicoField = value;
            }
        }
        
        public string SO_Localita {
            get {
                return this.sO_LocalitaField;
            }
            set {
                this.sO_LocalitaField = value;
            }
        }
        
        public string SO_CodiceComune {
            get {
                return this.sO_CodiceComuneField;
            }
            set {
                this.sO_CodiceComuneField = value;
            }
        }
        
        public string SO_Comune {
            get {
                return this.sO_ComuneField;
            }
            set {
                this.sO_ComuneField = value;
            }
        }
        
        public string SO_Provincia {
            get {
                return this.sO_ProvinciaField;
            }
            set {
                this.sO_ProvinciaField = value;
            }
        }
        
        public string SO_Email {
            get {
                return this.sO_EmailField;
            }
            set {
                this.sO_EmailField = value;
            }
        }
        
        public string SO_Telefono {
            get {
                return this.sO_TelefonoField;
            }
            set {
                this.sO_TelefonoField = value;
            }
        }
        
        public string SO_Fax {
            get {
                return this.sO_FaxField;
            }
            set {
                this.sO_FaxField = value;
            }
        }
        
        public string SO_EmailPEC {
            get {
                return this.sO_EmailPECField;
            }
            set {
                this.sO_EmailPECField = value;
            }
        }
        
        public string SL_CAP {
            get {
                return this.sL_CAPField;
            }
            set {
                this.sL_CAPField = value;
            }
        }
        
        public string SL_TipoVia {
            get {
                return this.sL_TipoViaField;
            }
            set {
                this.sL_TipoViaField = value;
            }
        }
        
        public string SL_Indirizzo {
            get {
                return this.sL_IndirizzoField;
            }
            set {
                this.sL_IndirizzoField = value;
            }
        }
        
        public string SL_NumeroCivico {
            get {
                return this.sL_NumeroCivicoField;
            }
            set {
                this.sL_NumeroCivicoField = value;
            }
        }
        
        public string SL_Localita {
            get {
                return this.sL_LocalitaField;
            }
            set {
                this.sL_LocalitaField = value;
            }
        }
        
        public string SL_CodiceComune {
            get {
                return this.sL_CodiceComuneField;
            }
            set {
                this.sL_CodiceComuneField = value;
            }
        }
        
        public string SL_Comune {
            get {
                return this.sL_ComuneField;
            }
            set {
                this.sL_ComuneField = value;
            }
        }
        
        public string SL_Provincia {
            get {
                return this.sL_ProvinciaField;
            }
            set {
                this.sL_ProvinciaField = value;
            }
        }
        
        public string SL_Email {
            get {
                return this.sL_EmailField;
            }
            set {
                this.sL_EmailField = value;
            }
        }
        
        public string SL_Telefono {
            get {
                return this.sL_TelefonoField;
            }
            set {
                this.sL_TelefonoField = value;
            }
        }
        
        public string SL_Fax {
            get {
                return this.sL_FaxField;
            }
            set {
                this.sL_FaxField = value;
            }
        }
        
        public string SL_EmailPEC {
            get {
                return this.sL_EmailPECField;
            }
            set {
                this.sL_EmailPECField = value;
            }
        }
        
        public string IM_CodPaese {
            get {
                return this.iM_CodPaeseField;
            }
            set {
                this.iM_CodPaeseField = value;
            }
        }
        
        public string IM_CheckDigit {
            get {
                return this.iM_CheckDigitField;
            }
            set {
                this.iM_CheckDigitField = value;
            }
        }
        
        public string IM_CIN {
            get {
                return this.iM_CINField;
            }
            set {
                this.iM_CINField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string IM_ABI {
            get {
                return this.iM_ABIField;
            }
            set {
                this.iM_ABIField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string IM_CAB {
            get {
                return this.iM_CABField;
            }
            set {
                this.iM_CABField = value;
            }
        }
        
        public string IM_ContoCorrente {
            get {
                return this.iM_ContoCorrenteField;
            }
            set {
                this.iM_ContoCorrenteField = value;
            }
        }
        
        public string CodiceFiscale {
            get {
                return this.codiceFiscaleField;
            }
            set {
                this.codiceFiscaleField = value;
            }
        }
        
        public string PartitaIVA {
            get {
                return this.partitaIVAField;
            }
            set {
                this.partitaIVAField = value;
            }
        }
        
        public string RagionprineVane {
            get {
                return this.ragionprineVaneField;
            }
            set {
                this.ragionprineVaneField = value;
            }
        }
        
        public CNCE_DenunciaCCNLApplicato CCNLApplicato {
            get {
                return this.cCNLApplicatoField;
            }
            set {
                this.cCNLApplicatoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string DE_SituazioneDenuncia {
            get {
                return this.dE_SituazioneDenunciaField;
            }
            set {
                this.dE_SituazioneDenunciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string DE_GiornoSituazione {
            get {
                return this.dE_GiornoSituazioneField;
            }
            set {
                this.dE_GiornoSituazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string DE_TotDipImpresa {
            get {
                return this.dE_TotDipImpresaField;
            }
            set {
                this.dE_TotDipImpresaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string DE_TotOpeIndeterm {
            get {
                return this.dE_TotOpeIndetermField;
            }
            set {
                this.dE_TotOpeIndetermField = value;
            }
        }
        
        public int DE_TotOpePT {
            get {
                return this.dE_TotOpePTField;
            }
            set {
                this.dE_TotOpePTField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DE_TotOpePTSpecified {
            get {
                return this.dE_TotOpePTFieldSpecified;
            }
            set {
                this.dE_TotOpePTFieldSpecified = value;
            }
        }
        
        public string CodiceINAIL {
            get {
                return this.codiceINAILField;
            }
            set {
                this.codiceINAILField = value;
            }
        }
        
        public string CodiceINPS {
            get {
                return this.codiceINPSField;
            }
            set {
                this.codiceINPSField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string NumeroIscrCCIAA {
            get {
                return this.numeroIscrCCIAAField;
            }
            set {
                this.numeroIscrCCIAAField = value;
            }
        }
        
        public string CodiceOrdinamento {
            get {
                return this.codiceOrdinamentoField;
            }
            set {
                this.codiceOrdinamentoField = value;
            }
        }
        
        public string CodiceConsulente {
            get {
                return this.codiceConsulenteField;
            }
            set {
                this.codiceConsulenteField = value;
            }
        }
        
        public string CodiceFiscaleConsulente {
            get {
                return this.codiceFiscaleConsulenteField;
            }
            set {
                this.codiceFiscaleConsulenteField = value;
            }
        }
        
        public object ReferenteCompil {
            get {
                return this.referenteCompilField;
            }
            set {
                this.referenteCompilField = value;
            }
        }
        
        public object TelefonoCompil {
            get {
                return this.telefonoCompilField;
            }
            set {
                this.telefonoCompilField = value;
            }
        }
        
        public object EmailCompil {
            get {
                return this.emailCompilField;
            }
            set {
                this.emailCompilField = value;
            }
        }
        
        public object EmailPECCompil {
            get {
                return this.emailPECCompilField;
            }
            set {
                this.emailPECCompilField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TotaleCantieri {
            get {
                return this.totaleCantieriField;
            }
            set {
                this.totaleCantieriField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TotaleLavoratori {
            get {
                return this.totaleLavoratoriField;
            }
            set {
                this.totaleLavoratoriField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CNCE_Cantiere", Namespace="http://mut.cnce.it/schemas/denunce/cantiere")]
        public System.Collections.Generic.List<CNCE_Cantiere> CNCE_Cantiere {
            get {
                return this.cNCE_CantiereField;
            }
            set {
                this.cNCE_CantiereField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CNCE_Lavoratore", Namespace="http://mut.cnce.it/schemas/denunce/lavoratore")]
        public System.Collections.Generic.List<CNCE_Lavoratore> CNCE_Lavoratore {
            get {
                return this.cNCE_LavoratoreField;
            }
            set {
                this.cNCE_LavoratoreField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CNCE_LavoratoreNonDipendente", Namespace="http://mut.cnce.it/schemas/denunce/lavoratorenondipendente")]
        public CNCE_LavoratoreNonDipendente[] CNCE_LavoratoreNonDipendente {
            get {
                return this.cNCE_LavoratoreNonDipendenteField;
            }
            set {
                this.cNCE_LavoratoreNonDipendenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Namespace="http://mut.cnce.it/schemas/denunce/riepilogo")]
        public CNCE_Riepilogo CNCE_Riepilogo {
            get {
                return this.cNCE_RiepilogoField;
            }
            set {
                this.cNCE_RiepilogoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/denuncia")]
    public enum CNCE_DenunciaCCNLApplicato {
        
        [System.Xml.Serialization.XmlEnumAttribute("01")]
        Item01,
        
        [System.Xml.Serialization.XmlEnumAttribute("02")]
        Item02,
        
        [System.Xml.Serialization.XmlEnumAttribute("03")]
        Item03,
        
        [System.Xml.Serialization.XmlEnumAttribute("04")]
        Item04,
    }
}
