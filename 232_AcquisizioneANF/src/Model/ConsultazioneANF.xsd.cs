using System.Xml.Serialization;

namespace AcquisizioneANF.Model
{
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
    [System.Xml.Serialization.XmlRootAttribute("ConsultazioneANF", Namespace = "", IsNullable = false)]
    public partial class ConsultazioneANF
    {

        private ConsultazioneANFCriteriRicerca criteriRicercaField;

        private ConsultazioneANFANF[] esitoRicercaField;

        private System.DateTime dataField;

        private System.DateTime oraField;

        private ulong idRichiestaField;

        /// <remarks/>
        public ConsultazioneANFCriteriRicerca CriteriRicerca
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
        [System.Xml.Serialization.XmlArrayItemAttribute("ANF", IsNullable = false)]
        public ConsultazioneANFANF[] EsitoRicerca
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

        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public ulong IdRichiesta
        {
            get
            {
                return this.idRichiestaField;
            }
            set
            {
                this.idRichiestaField = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
    public partial class ConsultazioneANFCriteriRicerca
    {

        private ushort annoDalField;

        private ushort meseDalField;

        private ushort annoAlField;

        private ushort meseAlField;

        private string matricolaAziendaField;

        private string cFTitolareField;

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
        public string MatricolaAzienda
        {
            get
            {
                return this.matricolaAziendaField;
            }
            set
            {
                this.matricolaAziendaField = value;
            }
        }

        /// <remarks/>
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
    public partial class ConsultazioneANFANF
    {

        private ushort annoField;

        private ushort meseField;

        private string cFRichiedenteField;

        private decimal impGiornoField;

        private decimal impMeseField;

        private decimal impGiornoMaggArt5DL79Field;

        private decimal impMeseMaggArt5DL79Field;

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
        public decimal ImpGiornoMaggArt5DL79
        {
            get
            {
                return this.impGiornoMaggArt5DL79Field;
            }
            set
            {
                this.impGiornoMaggArt5DL79Field = value;
            }
        }

        /// <remarks/>
        public decimal ImpMeseMaggArt5DL79
        {
            get
            {
                return this.impMeseMaggArt5DL79Field;
            }
            set
            {
                this.impMeseMaggArt5DL79Field = value;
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
