using System.Xml.Serialization;

namespace AcquisizioneANF.Model
{
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
    [System.Xml.Serialization.XmlRootAttribute("ConsultazioneANFMultipla", Namespace = "", IsNullable = false)]
    public partial class ConsultazioneANFMultipla
    {

        private ConsultazioneANFMultiplaCriteriRicerca criteriRicercaField;

        private ConsultazioneANFMultiplaAzienda[] esitoRicercaField;

        private System.DateTime dataField;

        private System.DateTime oraField;

        /// <remarks/>
        public ConsultazioneANFMultiplaCriteriRicerca CriteriRicerca
        {
            get
            {
                return this.criteriRicercaField;
            }
            set
            {
                this.criteriRicercaField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlArrayItemAttribute("Azienda", IsNullable = false)]
        public ConsultazioneANFMultiplaAzienda[] EsitoRicerca
        {
            get
            {
                return this.esitoRicercaField;
            }
            set
            {
                this.esitoRicercaField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute(DataType = "date")]
        public System.DateTime Data
        {
            get
            {
                return this.dataField;
            }
            set
            {
                this.dataField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute(DataType = "time")]
        public System.DateTime Ora
        {
            get
            {
                return this.oraField;
            }
            set
            {
                this.oraField = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
    public partial class ConsultazioneANFMultiplaCriteriRicerca
    {

        private ushort annoDalField;

        private ushort meseDalField;

        private ushort annoAlField;

        private ushort meseAlField;

        private System.DateTime dataDaField;

        private bool dataDaFieldSpecified;

        private System.DateTime dataAField;

        private bool dataAFieldSpecified;

        /// <remarks/>
        public ushort AnnoDal
        {
            get
            {
                return this.annoDalField;
            }
            set
            {
                this.annoDalField = value;
            }
        }

        /// <remarks/>
        public ushort MeseDal
        {
            get
            {
                return this.meseDalField;
            }
            set
            {
                this.meseDalField = value;
            }
        }

        /// <remarks/>
        public ushort AnnoAl
        {
            get
            {
                return this.annoAlField;
            }
            set
            {
                this.annoAlField = value;
            }
        }

        /// <remarks/>
        public ushort MeseAl
        {
            get
            {
                return this.meseAlField;
            }
            set
            {
                this.meseAlField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType = "date")]
        public System.DateTime DataDa
        {
            get
            {
                return this.dataDaField;
            }
            set
            {
                this.dataDaField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataDaSpecified
        {
            get
            {
                return this.dataDaFieldSpecified;
            }
            set
            {
                this.dataDaFieldSpecified = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType = "date")]
        public System.DateTime DataA
        {
            get
            {
                return this.dataAField;
            }
            set
            {
                this.dataAField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataASpecified
        {
            get
            {
                return this.dataAFieldSpecified;
            }
            set
            {
                this.dataAFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
    public partial class ConsultazioneANFMultiplaAzienda
    {

        private ConsultazioneANFMultiplaAziendaANF[] aNFField;

        private string matricolaField;

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("ANF")]
        public ConsultazioneANFMultiplaAziendaANF[] ANF
        {
            get
            {
                return this.aNFField;
            }
            set
            {
                this.aNFField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Matricola
        {
            get
            {
                return this.matricolaField;
            }
            set
            {
                this.matricolaField = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
    public partial class ConsultazioneANFMultiplaAziendaANF
    {

        private ushort annoField;

        private ushort meseField;

        private string cFRichiedenteField;

        private decimal impGiornoField;

        private decimal impMeseField;

        private string protocolloField;

        private string cFTitolareField;

        /// <remarks/>
        public ushort Anno
        {
            get
            {
                return this.annoField;
            }
            set
            {
                this.annoField = value;
            }
        }

        /// <remarks/>
        public ushort Mese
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

        /// <remarks/>
        public string CFRichiedente
        {
            get
            {
                return this.cFRichiedenteField;
            }
            set
            {
                this.cFRichiedenteField = value;
            }
        }

        /// <remarks/>
        public decimal ImpGiorno
        {
            get
            {
                return this.impGiornoField;
            }
            set
            {
                this.impGiornoField = value;
            }
        }

        /// <remarks/>
        public decimal ImpMese
        {
            get
            {
                return this.impMeseField;
            }
            set
            {
                this.impMeseField = value;
            }
        }

        /// <remarks/>
        public string Protocollo
        {
            get
            {
                return this.protocolloField;
            }
            set
            {
                this.protocolloField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string CFTitolare
        {
            get
            {
                return this.cFTitolareField;
            }
            set
            {
                this.cFTitolareField = value;
            }
        }
    }
}
