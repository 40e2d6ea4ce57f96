// ReSharper disable All
#pragma warning disable CS8981

using System;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;

using system = global::System;

namespace Aziende.Model.Addons
{
    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    public class DestinazioneTFRSceltaDest {
    
        private DestinazioneTFRSceltaDestSceltaTFR sceltaTFRField;
    
        private DestinazioneTFRSceltaDestSceltaPrevCompl sceltaPrevComplField;
    
        private DestinazioneTFRSceltaDestSceltaQUIR sceltaQUIRField;
    
        private bool sceltaQUIRFieldSpecified;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinazioneTFRSceltaDestSceltaTFR SceltaTFR {
            get {
                return this.sceltaTFRField;
            }
            set {
                this.sceltaTFRField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinazioneTFRSceltaDestSceltaPrevCompl SceltaPrevCompl {
            get {
                return this.sceltaPrevComplField;
            }
            set {
                this.sceltaPrevComplField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinazioneTFRSceltaDestSceltaQUIR SceltaQUIR {
            get {
                return this.sceltaQUIRField;
            }
            set {
                this.sceltaQUIRField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool SceltaQUIRSpecified {
            get {
                return this.sceltaQUIRFieldSpecified;
            }
            set {
                this.sceltaQUIRFieldSpecified = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    public class DestinazioneTFRSceltaDestSceltaTFR {
    
        private DestinazioneTFRSceltaDestSceltaTFRFondoTesoreria fondoTesoreriaField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinazioneTFRSceltaDestSceltaTFRFondoTesoreria FondoTesoreria {
            get {
                return this.fondoTesoreriaField;
            }
            set {
                this.fondoTesoreriaField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    public class DestinazioneTFRSceltaDestSceltaPrevCompl {
    
        private System.DateTime dataAdesioneField;
    
        private DestinazioneTFRSceltaDestSceltaPrevComplFormaPrevCompl formaPrevComplField;
    
        private DestinazioneTFRSceltaDestSceltaPrevComplTipoQuotaPrevCompl tipoQuotaPrevComplField;
    
        private string misuraPercPrevComplField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime DataAdesione {
            get {
                return this.dataAdesioneField;
            }
            set {
                this.dataAdesioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinazioneTFRSceltaDestSceltaPrevComplFormaPrevCompl FormaPrevCompl {
            get {
                return this.formaPrevComplField;
            }
            set {
                this.formaPrevComplField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinazioneTFRSceltaDestSceltaPrevComplTipoQuotaPrevCompl TipoQuotaPrevCompl {
            get {
                return this.tipoQuotaPrevComplField;
            }
            set {
                this.tipoQuotaPrevComplField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        public string MisuraPercPrevCompl {
            get {
                return this.misuraPercPrevComplField;
            }
            set {
                this.misuraPercPrevComplField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class MeseTFR {
    
        private string baseCalcoloTFRField;
    
        private string baseCalcoloPrevComplField;
    
        private MeseTesoreria meseTesoreriaField;
    
        private MeseQUIR meseQUIRField;
    
        private MeseFONDINPS meseFONDINPSField;
    
        private MisureCompensative misureCompensativeField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string BaseCalcoloTFR {
            get {
                return this.baseCalcoloTFRField;
            }
            set {
                this.baseCalcoloTFRField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string BaseCalcoloPrevCompl {
            get {
                return this.baseCalcoloPrevComplField;
            }
            set {
                this.baseCalcoloPrevComplField = value;
            }
        }
        
        public MeseTesoreria MeseTesoreria {
            get {
                return this.meseTesoreriaField;
            }
            set {
                this.meseTesoreriaField = value;
            }
        }
        
        public MeseQUIR MeseQUIR {
            get {
                return this.meseQUIRField;
            }
            set {
                this.meseQUIRField = value;
            }
        }
        
        public MeseFONDINPS MeseFONDINPS {
            get {
                return this.meseFONDINPSField;
            }
            set {
                this.meseFONDINPSField = value;
            }
        }
        
        public MisureCompensative MisureCompensative {
            get {
                return this.misureCompensativeField;
            }
            set {
                this.misureCompensativeField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class MeseTesoreria {
    
        private Contribuzione contribuzioneField;
    
        private MeseTesoreriaPrestazione prestazioneField;
        
        public Contribuzione Contribuzione {
            get {
                return this.contribuzioneField;
            }
            set {
                this.contribuzioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public MeseTesoreriaPrestazione Prestazione {
            get {
                return this.prestazioneField;
            }
            set {
                this.prestazioneField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class Contribuzione {
    
        private string importoCorrenteField;
    
        private ContribuzioneImportoPregresso[] importoPregressoField;
    
        private string restituzioneImpostaSostField;
    
        private string rivalutazioneField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImportoCorrente {
            get {
                return this.importoCorrenteField;
            }
            set {
                this.importoCorrenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement("ImportoPregresso", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ContribuzioneImportoPregresso[] ImportoPregresso {
            get {
                return this.importoPregressoField;
            }
            set {
                this.importoPregressoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string RestituzioneImpostaSost {
            get {
                return this.restituzioneImpostaSostField;
            }
            set {
                this.restituzioneImpostaSostField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string Rivalutazione {
            get {
                return this.rivalutazioneField;
            }
            set {
                this.rivalutazioneField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    public class ContribuzioneImportoPregresso {
    
        private string annoMeseDalField;
    
        private string tipoImpPregCMTField;
    
        private string valueField;
        
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="gYearMonth")]
        public string AnnoMeseDal {
            get {
                return this.annoMeseDalField;
            }
            set {
                this.annoMeseDalField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string TipoImpPregCMT {
            get {
                return this.tipoImpPregCMTField;
            }
            set {
                this.tipoImpPregCMTField = value;
            }
        }
        
        [System.Xml.Serialization.XmlTextAttribute()]
        public string Value {
            get {
                return this.valueField;
            }
            set {
                this.valueField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    public class MeseTesoreriaPrestazione {
    
        private string importoLiquidazioneField;
    
        private string importoAnticipazioneField;
    
        private string recuperoContribuzioneField;
    
        private string impostaSostitutivaField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImportoLiquidazione {
            get {
                return this.importoLiquidazioneField;
            }
            set {
                this.importoLiquidazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImportoAnticipazione {
            get {
                return this.importoAnticipazioneField;
            }
            set {
                this.importoAnticipazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string RecuperoContribuzione {
            get {
                return this.recuperoContribuzioneField;
            }
            set {
                this.recuperoContribuzioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImpostaSostitutiva {
            get {
                return this.impostaSostitutivaField;
            }
            set {
                this.impostaSostitutivaField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class MeseQUIR {
    
        private string qUIRLiquidataBustaPagaField;
    
        private QUIRDaFinanziare qUIRDaFinanziareField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string QUIRLiquidataBustaPaga {
            get {
                return this.qUIRLiquidataBustaPagaField;
            }
            set {
                this.qUIRLiquidataBustaPagaField = value;
            }
        }
        
        public QUIRDaFinanziare QUIRDaFinanziare {
            get {
                return this.qUIRDaFinanziareField;
            }
            set {
                this.qUIRDaFinanziareField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class QUIRDaFinanziare {
    
        private string qUIRFinMaturataField;
    
        private QUIRFinLiquidata[] qUIRFinLiquidataField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string QUIRFinMaturata {
            get {
                return this.qUIRFinMaturataField;
            }
            set {
                this.qUIRFinMaturataField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement("QUIRFinLiquidata")]
        public QUIRFinLiquidata[] QUIRFinLiquidata {
            get {
                return this.qUIRFinLiquidataField;
            }
            set {
                this.qUIRFinLiquidataField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class QUIRFinLiquidata {
    
        private string qUIRFinAnnoMeseField;
    
        private string qUIRFinImportoField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="gYearMonth")]
        public string QUIRFinAnnoMese {
            get {
                return this.qUIRFinAnnoMeseField;
            }
            set {
                this.qUIRFinAnnoMeseField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string QUIRFinImporto {
            get {
                return this.qUIRFinImportoField;
            }
            set {
                this.qUIRFinImportoField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class MeseFONDINPS {
    
        private string importoCorrenteField;
    
        private string importoPregressoField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImportoCorrente {
            get {
                return this.importoCorrenteField;
            }
            set {
                this.importoCorrenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImportoPregresso {
            get {
                return this.importoPregressoField;
            }
            set {
                this.importoPregressoField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class MisureCompensative {
    
        private MisCompADebito[] misCompADebitoField;

        private MisCompACredito[] misCompACreditoField;
        
        [System.Xml.Serialization.XmlElement("MisCompADebito")]
        public MisCompADebito[] MisCompADebito {
            get {
                return this.misCompADebitoField;
            }
            set {
                this.misCompADebitoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement("MisCompACredito")]
        public MisCompACredito[] MisCompACredito {
            get {
                return this.misCompACreditoField;
            }
            set {
                this.misCompACreditoField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class MisCompADebito {
    
        private string causaleMCADebField;
    
        private string importoMCADebField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CausaleMCADeb {
            get {
                return this.causaleMCADebField;
            }
            set {
                this.causaleMCADebField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImportoMCADeb {
            get {
                return this.importoMCADebField;
            }
            set {
                this.importoMCADebField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class MisCompACredito {
    
        private string causaleMCACredField;
    
        private string importoMCACredField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CausaleMCACred {
            get {
                return this.causaleMCACredField;
            }
            set {
                this.causaleMCACredField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImportoMCACred {
            get {
                return this.importoMCACredField;
            }
            set {
                this.importoMCACredField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class RecMensileBC {
    
        private string recMensileBCTFRField;
    
        private string recMensileBCPrevComplField;
    
        private RecMensileBCAnno annoField;
    
        private bool annoFieldSpecified;
    
        private string idMeseField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string RecMensileBCTFR {
            get {
                return this.recMensileBCTFRField;
            }
            set {
                this.recMensileBCTFRField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string RecMensileBCPrevCompl {
            get {
                return this.recMensileBCPrevComplField;
            }
            set {
                this.recMensileBCPrevComplField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public RecMensileBCAnno Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool AnnoSpecified {
            get {
                return this.annoFieldSpecified;
            }
            set {
                this.annoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="integer")]
        public string IdMese {
            get {
                return this.idMeseField;
            }
            set {
                this.idMeseField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class Appalto {
    
        private string identAppaltoField;
    
        private string[] cFAppaltatoreField;
        
        [System.Xml.Serialization.XmlElement(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string IdentAppalto {
            get {
                return this.identAppaltoField;
            }
            set {
                this.identAppaltoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElement("CFAppaltatore", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] CFAppaltatore {
            get {
                return this.cFAppaltatoreField;
            }
            set {
                this.cFAppaltatoreField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class CIGPregressa {
    
        private string annoMeseCIGField;
    
        private InquadramentoLavCIG inquadramentoLavCIGField;
    
        private string tipoLavoratoreCIGField;
    
        private SettimanaCIG[] settimanaCIGField;
    
        private DifferenzeAccreditoCIG[] differenzeAccreditoCIGField;
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="gYearMonth")]
        public string AnnoMeseCIG {
            get {
                return this.annoMeseCIGField;
            }
            set {
                this.annoMeseCIGField = value;
            }
        }
        
        public InquadramentoLavCIG InquadramentoLavCIG {
            get {
                return this.inquadramentoLavCIGField;
            }
            set {
                this.inquadramentoLavCIGField = value;
            }
        }
        
        public string TipoLavoratoreCIG {
            get {
                return this.tipoLavoratoreCIGField;
            }
            set {
                this.tipoLavoratoreCIGField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("SettimanaCIG")]
        public SettimanaCIG[] SettimanaCIG {
            get {
                return this.settimanaCIGField;
            }
            set {
                this.settimanaCIGField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("DifferenzeAccreditoCIG")]
        public DifferenzeAccreditoCIG[] DifferenzeAccreditoCIG {
            get {
                return this.differenzeAccreditoCIGField;
            }
            set {
                this.differenzeAccreditoCIGField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class InquadramentoLavCIG {
    
        private string matricolaField;
    
        private string qualifica1Field;
    
        private string qualifica2Field;
    
        private string qualifica3Field;
    
        private string tipoContribuzioneField;
        
        public string Matricola {
            get {
                return this.matricolaField;
            }
            set {
                this.matricolaField = value;
            }
        }
        
        public string Qualifica1 {
            get {
                return this.qualifica1Field;
            }
            set {
                this.qualifica1Field = value;
            }
        }
        
        public string Qualifica2 {
            get {
                return this.qualifica2Field;
            }
            set {
                this.qualifica2Field = value;
            }
        }
        
        public string Qualifica3 {
            get {
                return this.qualifica3Field;
            }
            set {
                this.qualifica3Field = value;
            }
        }
        
        public string TipoContribuzione {
            get {
                return this.tipoContribuzioneField;
            }
            set {
                this.tipoContribuzioneField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class SettimanaCIG {
    
        private string idSettimanaCIGField;
    
        private TipoCoperturaCIG tipoCoperturaCIGField;
    
        private CodiceEventoCIG[] codiceEventoCIGField;
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string IdSettimanaCIG {
            get {
                return this.idSettimanaCIGField;
            }
            set {
                this.idSettimanaCIGField = value;
            }
        }
        
        public TipoCoperturaCIG TipoCoperturaCIG {
            get {
                return this.tipoCoperturaCIGField;
            }
            set {
                this.tipoCoperturaCIGField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CodiceEventoCIG")]
        public CodiceEventoCIG[] CodiceEventoCIG {
            get {
                return this.codiceEventoCIGField;
            }
            set {
                this.codiceEventoCIGField = value;
            }
        }
    }

    [Serializable]
    [System.CodeDom.Compiler.GeneratedCode("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlType(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class DifferenzeAccreditoCIG {
    
        private CodiceEventoCIG codiceEventoCIGField;
    
        private string diffAccreditoCIGField;
        
        public CodiceEventoCIG CodiceEventoCIG {
            get {
                return this.codiceEventoCIGField;
            }
            set {
                this.codiceEventoCIGField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="nonNegativeInteger")]
        public string DiffAccreditoCIG {
            get {
                return this.diffAccreditoCIGField;
            }
            set {
                this.diffAccreditoCIGField = value;
            }
        }
    }
}

#pragma warning restore CS8981
