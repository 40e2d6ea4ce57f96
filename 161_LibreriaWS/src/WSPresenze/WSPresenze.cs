namespace LibreriaWS.WSPresenze
{

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="Dato", Namespace="http://www.milanix.it/wspre")]
    public class Dato
    {
        
        private string NomeDbField;
        
        private string RagionprineVaneProfessionistaField;
        
        private string CodiceFiscaleProfessionistaField;
        
        private Azienza[] AziendeField;
        
        private CodicePresenza[] CodiciPresenzaField;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string NomeDb {
            get {
                return this.NomeDbField;
            }
            set {
                this.NomeDbField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string RagionprineVaneProfessionista {
            get {
                return this.RagionprineVaneProfessionistaField;
            }
            set {
                this.RagionprineVaneProfessionistaField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public string CodiceFiscaleProfessionista {
            get {
                return this.CodiceFiscaleProfessionistaField;
            }
            set {
                this.CodiceFiscaleProfessionistaField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public Azienza[] Aziende {
            get {
                return this.AziendeField;
            }
            set {
                this.AziendeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public CodicePresenza[] CodiciPresenza {
            get {
                return this.CodiciPresenzaField;
            }
            set {
                this.CodiciPresenzaField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="Azienza", Namespace="http://www.milanix.it/wspre")]
    public class Azienza
    {
        
        private string CodiceFiscaleField;
        
        private string RagionprineVaneField;
        
        private Sede[] AttivitaField;
        
        private Dipendente[] DipendentiField;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string CodiceFiscale {
            get {
                return this.CodiceFiscaleField;
            }
            set {
                this.CodiceFiscaleField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string RagionprineVane {
            get {
                return this.RagionprineVaneField;
            }
            set {
                this.RagionprineVaneField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public Sede[] Attivita {
            get {
                return this.AttivitaField;
            }
            set {
                this.AttivitaField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public Dipendente[] Dipendenti {
            get {
                return this.DipendentiField;
            }
            set {
                this.DipendentiField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="CodicePresenza", Namespace="http://www.milanix.it/wspre")]
    public class CodicePresenza
    {
        
        private string IdUtenteField;
        
        private string CodiceField;
        
        private byte TipoField;
        
        private string GiornalieroField;
        
        private string DescrizioneField;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string IdUtente {
            get {
                return this.IdUtenteField;
            }
            set {
                this.IdUtenteField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string Codice {
            get {
                return this.CodiceField;
            }
            set {
                this.CodiceField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=2)]
        public byte Tipo {
            get {
                return this.TipoField;
            }
            set {
                this.TipoField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public string Giornaliero {
            get {
                return this.GiornalieroField;
            }
            set {
                this.GiornalieroField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public string Descrizione {
            get {
                return this.DescrizioneField;
            }
            set {
                this.DescrizioneField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="Sede", Namespace="http://www.milanix.it/wspre")]
    public class Sede
    {
        
        private int IdField;
        
        private string DescrizioneField;
        
        private int GiornoPatronoField;
        
        private int MesePatronoField;

        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public int Id {
            get {
                return this.IdField;
            }
            set {
                this.IdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string Descrizione {
            get {
                return this.DescrizioneField;
            }
            set {
                this.DescrizioneField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=2)]
        public int GiornoPatrono {
            get {
                return this.GiornoPatronoField;
            }
            set {
                this.GiornoPatronoField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=3)]
        public int MesePatrono {
            get {
                return this.MesePatronoField;
            }
            set {
                this.MesePatronoField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="Dipendente", Namespace="http://www.milanix.it/wspre")]
    public class Dipendente
    {
        
        private string CodiceFiscaleField;
        
        private string NomeField;
        
        private string CognomeField;
        
        private RapportoLavoro RapportoLavoroField;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string CodiceFiscale {
            get {
                return this.CodiceFiscaleField;
            }
            set {
                this.CodiceFiscaleField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string Nome {
            get {
                return this.NomeField;
            }
            set {
                this.NomeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public string Cognome {
            get {
                return this.CognomeField;
            }
            set {
                this.CognomeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public RapportoLavoro RapportoLavoro {
            get {
                return this.RapportoLavoroField;
            }
            set {
                this.RapportoLavoroField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="RapportoLavoro", Namespace="http://www.milanix.it/wspre")]
    public class RapportoLavoro
    {
        
        private int IdField;
        
        private int IdAttivitaField;
        
        private System.DateTime AssunzioneField;
        
        private System.Nullable<System.DateTime> LicenziamentoField;
        
        private string NotaField;
        
        private decimal OreDomenicaField;
        
        private decimal OreLunediField;
        
        private decimal OreMartediField;
        
        private decimal OreMercolediField;
        
        private decimal OreGiovediField;
        
        private decimal OreVenerdiField;
        
        private decimal OreSabatoField;
        
        private System.Nullable<bool> swFestivitaLavorativeField;
        
        private System.Nullable<int> GiornoRiposoField;
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public int Id {
            get {
                return this.IdField;
            }
            set {
                this.IdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public int IdAttivita {
            get {
                return this.IdAttivitaField;
            }
            set {
                this.IdAttivitaField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=2)]
        public System.DateTime Assunzione {
            get {
                return this.AssunzioneField;
            }
            set {
                this.AssunzioneField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=3)]
        public System.Nullable<System.DateTime> Licenziamento {
            get {
                return this.LicenziamentoField;
            }
            set {
                this.LicenziamentoField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public string Nota {
            get {
                return this.NotaField;
            }
            set {
                this.NotaField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=5)]
        public decimal OreDomenica {
            get {
                return this.OreDomenicaField;
            }
            set {
                this.OreDomenicaField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=6)]
        public decimal OreLunedi {
            get {
                return this.OreLunediField;
            }
            set {
                this.OreLunediField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=7)]
        public decimal OreMartedi {
            get {
                return this.OreMartediField;
            }
            set {
                this.OreMartediField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=8)]
        public decimal OreMercoledi {
            get {
                return this.OreMercolediField;
            }
            set {
                this.OreMercolediField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=9)]
        public decimal OreGiovedi {
            get {
                return this.OreGiovediField;
            }
            set {
                this.OreGiovediField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=10)]
        public decimal OreVenerdi {
            get {
                return this.OreVenerdiField;
            }
            set {
                this.OreVenerdiField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=11)]
        public decimal OreSabato {
            get {
                return this.OreSabatoField;
            }
            set {
                this.OreSabatoField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=12)]
        public System.Nullable<bool> swFestivitaLavorative {
            get {
                return this.swFestivitaLavorativeField;
            }
            set {
                this.swFestivitaLavorativeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=13)]
        public System.Nullable<int> GiornoRiposo {
            get {
                return this.GiornoRiposoField;
            }
            set {
                this.GiornoRiposoField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="Presenza", Namespace="http://www.milanix.it/wspre")]
    public class Presenza
    {
        
        private int IdAziendaField;
        
        private int IdAttivitaField;
        
        private int IdRapportoField;
        
        private Ordinarie[] OrdinarieField;
        
        private AltrePresenza[] AltreField;
        
        private string NoteField;
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public int IdAzienda {
            get {
                return this.IdAziendaField;
            }
            set {
                this.IdAziendaField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=1)]
        public int IdAttivita {
            get {
                return this.IdAttivitaField;
            }
            set {
                this.IdAttivitaField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=2)]
        public int IdRapporto {
            get {
                return this.IdRapportoField;
            }
            set {
                this.IdRapportoField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public Ordinarie[] Ordinarie {
            get {
                return this.OrdinarieField;
            }
            set {
                this.OrdinarieField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public AltrePresenza[] Altre {
            get {
                return this.AltreField;
            }
            set {
                this.AltreField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=5)]
        public string Note {
            get {
                return this.NoteField;
            }
            set {
                this.NoteField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="Ordinarie", Namespace="http://www.milanix.it/wspre")]
    public class Ordinarie
    {
        
        private System.DateTime DataField;
        
        private decimal OreOrdinarieField;

        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public System.DateTime Data {
            get {
                return this.DataField;
            }
            set {
                this.DataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public decimal OreOrdinarie {
            get {
                return this.OreOrdinarieField;
            }
            set {
                this.OreOrdinarieField = value;
            }
        }
    }
}
