/*
 * A bindable data record: each value lives in a private field behind a public property whose
 * setter stores it and then calls the inherited OnPropertyChanged with that property's own name,
 * so any bound view refreshes after each assignment. Most values are nullable flags, short codes
 * and numbers, several tagged with LunghezzaMax or CifreIntere. Two plain auto-properties link the
 * record to one Casseedili and to a collection of Aziendeentiintegrazioni rows, whose
 * IdAziendeenti corresponds to this Id.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace CalcoliMensili.Model
{
    public class Aziendeenti : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// The setter raises the notification on every assignment, even when the new value equals
        /// the old one. The string passed must stay identical to the property name, or listeners
        /// bound by name will not see the change.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        private short idaziende;
        /// <summary>
        /// IdAziende is a short while Id is an int, so values above 32767 cannot be stored here.
        /// </summary>
        public short IdAziende { get => idaziende; set { idaziende = value; OnPropertyChanged("IdAziende"); } }
        private int tipoente;
        public int TipoEnte { get => tipoente; set { tipoente = value; OnPropertyChanged("TipoEnte"); } }
        private string matricola;
        [LunghezzaMax(13)]
        public string Matricola { get => matricola; set { matricola = value; OnPropertyChanged("Matricola"); } }
        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        private bool? swctrmalattiaseparati;
        /// <summary>
        /// The sw-prefixed flags are bool?, so null is a third state apart from false. Readers must
        /// decide how to treat a record whose flag was never set.
        /// </summary>
        public bool? swCtrMalattiaSeparati { get => swctrmalattiaseparati; set { swctrmalattiaseparati = value; OnPropertyChanged("swCtrMalattiaSeparati"); } }
        private int? forzasemestreprecedente;
        [CifreIntere(4)]
        public int? ForzaSemestrePrecedente { get => forzasemestreprecedente; set { forzasemestreprecedente = value; OnPropertyChanged("ForzaSemestrePrecedente"); } }
        private bool? swriduzioneiscrittiivs;
        public bool? swRiduzioneIscrittiIvs { get => swriduzioneiscrittiivs; set { swriduzioneiscrittiivs = value; OnPropertyChanged("swRiduzioneIscrittiIvs"); } }
        private bool? swctrmalattiaaggiuntivi;
        public bool? swCtrMalattiaAggiuntivi { get => swctrmalattiaaggiuntivi; set { swctrmalattiaaggiuntivi = value; OnPropertyChanged("swCtrMalattiaAggiuntivi"); } }
        private bool? swesclusioneinvio;
        public bool? swEsclusioneInvio { get => swesclusioneinvio; set { swesclusioneinvio = value; OnPropertyChanged("swEsclusioneInvio"); } }
        private string enpalscategoria;
        [LunghezzaMax(3)]
        public string EnpalsCategoria { get => enpalscategoria; set { enpalscategoria = value; OnPropertyChanged("EnpalsCategoria"); } }
        private string enpalssede;
        [LunghezzaMax(2)]
        public string EnpalsSede { get => enpalssede; set { enpalssede = value; OnPropertyChanged("EnpalsSede"); } }
        private int? dacida;
        [CifreIntere(11)]
        public int? DACida { get => dacida; set { dacida = value; OnPropertyChanged("DACida"); } }
        private string dacomune;
        [LunghezzaMax(4)]
        public string DAComune { get => dacomune; set { dacomune = value; OnPropertyChanged("DAComune"); } }
        private int? daprogressivo;
        public int? DAProgressivo { get => daprogressivo; set { daprogressivo = value; OnPropertyChanged("DAProgressivo"); } }
        private int? datipoditta1;
        public int? DATipoDitta1 { get => datipoditta1; set { datipoditta1 = value; OnPropertyChanged("DATipoDitta1"); } }
        private int? datipoditta2;
        public int? DATipoDitta2 { get => datipoditta2; set { datipoditta2 = value; OnPropertyChanged("DATipoDitta2"); } }
        private bool? daswaccentramento;
        public bool? DAswAccentramento { get => daswaccentramento; set { daswaccentramento = value; OnPropertyChanged("DAswAccentramento"); } }
        private bool? daswriallineamento;
        public bool? DAswRiallineamento { get => daswriallineamento; set { daswriallineamento = value; OnPropertyChanged("DAswRiallineamento"); } }
        private string tipoposizione;
        [LunghezzaMax(1)]
        public string TipoPosizione { get => tipoposizione; set { tipoposizione = value; OnPropertyChanged("TipoPosizione"); } }
        private Nullable<int> idcasseedili;
        /// <summary>
        /// IdCasseEdili and the CassaEdile reference are assigned independently, and nothing in
        /// this class keeps the id and the object in step.
        /// </summary>
        public Nullable<int> IdCasseEdili { get => idcasseedili; set { idcasseedili = value; OnPropertyChanged("IdCasseEdili"); } }
        private bool? swtfrtesoreria;
        public bool? swTfrTesoreria { get => swtfrtesoreria; set { swtfrtesoreria = value; OnPropertyChanged("swTfrTesoreria"); } }
        private bool? swesclusioneanfdm;
        public bool? swEsclusioneAnfDm { get => swesclusioneanfdm; set { swesclusioneanfdm = value; OnPropertyChanged("swEsclusioneAnfDm"); } }
        private bool? swindicazioners;
        public bool? swIndicazioneRS { get => swindicazioners; set { swindicazioners = value; OnPropertyChanged("swIndicazioneRS"); } }

        /// <summary>
        /// CassaEdile and Integrazioni are auto-properties: assigning a new object or collection
        /// raises no notification, and each starts as null until something assigns it. Adding or
        /// removing items on the ObservableCollection raises that collection's own events instead.
        /// </summary>
        public Casseedili CassaEdile { get; set; }
        public ObservableCollection<Aziendeentiintegrazioni> Integrazioni { get; set; }

        private bool? swfondoresiduale;
        public bool? swFondoResiduale { get => swfondoresiduale; set { swfondoresiduale = value; OnPropertyChanged("swFondoResiduale"); } }
        private bool? swfondobilaterale;
        public bool? swFondoBilaterale { get => swfondobilaterale; set { swfondobilaterale = value; OnPropertyChanged("swFondoBilaterale"); } }
    }
}
