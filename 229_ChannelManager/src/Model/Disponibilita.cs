/*
 * Holds one day's availability figures for a single room type as a bindable model: each setter
 * stores the value and then raises a change notification under the property's own name, so bound
 * views refresh on assignment. Most counts and restriction flags are nullable, so null stays
 * distinct from zero or false. The two colour brushes are marked XmlIgnore, so XML serialization
 * neither writes nor reads them. The read-only ColoreSfondo is worked out again on every read. The
 * constructor starts the allotment list empty rather than null.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Windows.Media;
using System.Xml.Serialization;

namespace ChannelManager.Model
{
    [Serializable]
    public class Disponibilita : ZENRELORModel
    {
        private DateTime data;
        private string codicetipologia;
        private string descrizionetipologia;
        private int? totali;
        private int? chiuse;
        private int? utilizzate;
        private int? disponibili;
        private int? opzioni;
        private int? allotment;
        private int? riservate;
        private int? residue;
        private int? pubblicate;
        private int? utilizzopubblicate;
        private int? residuopubblicate;
        private int? differenza1;
        private int? differenza2;
        private Brush coloresfondo1;
        private Brush coloresfondo2;
        private int? minimumstay;
        private int? maxstay;
        private bool? stopsell;
        private bool? closedtoarrival;
        private bool? closedtodeparture;
        /// <summary>
        /// Per-contract allotment rows for the same day; after construction this is an empty
        /// collection, so it can be enumerated without a null check until someone assigns null.
        /// </summary>
        private ObservableCollection<DisponibilitaAllotment> listaallotments;
        private bool? closed;
        /// <summary>
        /// Plain int, unlike the nullable counters, so an unset value reads as 0.
        /// </summary>
        private int dasostituzione;

        public DateTime Data { get => data; set { data = value; OnPropertyChanged("Data"); } }
        public string CodiceTipologia { get => codicetipologia; set { codicetipologia = value; OnPropertyChanged("CodiceTipologia"); } }
        public string DescrizioneTipologia { get => descrizionetipologia; set { descrizionetipologia = value; OnPropertyChanged("DescrizioneTipologia"); } }
        public int? Totali { get => totali; set { totali = value; OnPropertyChanged("Totali"); } }
        public int? Chiuse { get => chiuse; set { chiuse = value; OnPropertyChanged("Chiuse"); } }
        public int? Utilizzate { get => utilizzate; set { utilizzate = value; OnPropertyChanged("Utilizzate"); } }
        public int? Disponibili { get => disponibili; set { disponibili = value; OnPropertyChanged("Disponibili"); } }
        public int? Opzioni { get => opzioni; set { opzioni = value; OnPropertyChanged("Opzioni"); } }
        public int? Allotment { get => allotment; set { allotment = value; OnPropertyChanged("Allotment"); } }
        public int? Riservate { get => riservate; set { riservate = value; OnPropertyChanged("Riservate"); } }
        public int? Residue { get => residue; set { residue = value; OnPropertyChanged("Residue"); } }
        public int? Pubblicate { get => pubblicate; set { pubblicate = value; OnPropertyChanged("Pubblicate"); } }
        public int? UtilizzoPubblicate { get => utilizzopubblicate; set { utilizzopubblicate = value; OnPropertyChanged("UtilizzoPubblicate"); } }
        public int? ResiduoPubblicate { get => residuopubblicate; set { residuopubblicate = value; OnPropertyChanged("ResiduoPubblicate"); } }
        public int? Differenza1 { get => differenza1; set { differenza1 = value; OnPropertyChanged("Differenza1"); } }
        public int? Differenza2 { get => differenza2; set { differenza2 = value; OnPropertyChanged("Differenza2"); } }
        [XmlIgnore]
        public Brush ColoreSfondo1 { get => coloresfondo1; set { coloresfondo1 = value; OnPropertyChanged("ColoreSfondo1"); } }
        [XmlIgnore]
        public Brush ColoreSfondo2 { get => coloresfondo2; set { coloresfondo2 = value; OnPropertyChanged("ColoreSfondo2"); } }
        /// <summary>
        /// These three are auto-properties without notification, so changing them never refreshes
        /// bound controls.
        /// </summary>
        public int IdCtrHotelPrezzi { get; set; }
        public int IdTipologieRisorse { get; set; }
        public DateTime DataFine { get; set; }
        public int? MinimumStay { get => minimumstay; set { minimumstay = value; OnPropertyChanged("MinimumStay"); } }
        public int? MaxStay { get => maxstay; set { maxstay = value; OnPropertyChanged("MaxStay"); } }
        public bool? StopSell { get => stopsell; set { stopsell = value; OnPropertyChanged("StopSell"); } }
        public bool? ClosedToArrival { get => closedtoarrival; set { closedtoarrival = value; OnPropertyChanged("ClosedToArrival"); } }
        public bool? ClosedToDeparture { get => closedtodeparture; set { closedtodeparture = value; OnPropertyChanged("ClosedToDeparture"); } }
        public ObservableCollection<DisponibilitaAllotment> ListaAllotments { get => listaallotments; set { listaallotments = value; OnPropertyChanged("ListaAllotments"); } }
        public bool? Closed { get => closed; set { closed = value; OnPropertyChanged("Closed"); } }
        public int DaSostituzione { get => dasostituzione; set { dasostituzione = value; OnPropertyChanged("DaSostituzione"); } }

        /// <summary>
        /// Red only when the global licence string equals "1015" and DescrizioneTipologia is
        /// exactly "OVERBOOKING"; otherwise black. C# string == is an ordinal, case-sensitive
        /// comparison, so "Overbooking" gives black. No notification is raised for ColoreSfondo, so
        /// a change to DescrizioneTipologia only notifies "DescrizioneTipologia".
        /// </summary>
        public Brush ColoreSfondo => Libreria.InfoGlobali.LicenzaUso == "1015" && DescrizioneTipologia == "OVERBOOKING" ? Brushes.Red : Brushes.Black;

        public Disponibilita()
        {
            // Assigned through the property setter, so OnPropertyChanged runs while the object is
            // being constructed, before any listener can be attached.
            ListaAllotments = new ObservableCollection<DisponibilitaAllotment>();
        }
    }
}
