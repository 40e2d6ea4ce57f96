/*
 * Holds one set of settings: a working date, eight Tabelle colour values for booking and tableau
 * states, and several nullable ids. It also holds a booking type string, bill layout numbers and
 * flags, a day count for data deletion, a report text and a closing send flag. It derives from
 * ZENRELORModel and its setters notify bound views. No setter validates its input; the only
 * declared limits are the LunghezzaMax attributes.
 */
using System;
using Libreria;
using Libreria.GestioneTabelle;

namespace ChiusuraGiornaliera.Model
{
    /// <summary>
    /// Settings row for the hotel. Every setter raises OnPropertyChanged with the property's own
    /// name, so a renamed property needs bridator string renamed too, or bound views stop refreshing.
    /// </summary>
    public class Obvitix : ZENRELORModel
    {
        /// <summary>
        /// A plain int, so a new instance holds 0 here until a value is assigned.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// A non-nullable DateTime. Until it is set it holds DateTime.MinValue, and any date
        /// arithmetic on a fresh instance will use that value as is.
        /// </summary>
        private DateTime datalavoro;
        public DateTime DataLavoro
        {
            get { return datalavoro; }
            set
            {
                datalavoro = value;
                OnPropertyChanged("DataLavoro");
            }
        }
        private Tabelle colorebookingoccupata;
        /// <summary>
        /// LunghezzaMax(20) is set on a Tabelle-typed property. How that limit is applied depends
        /// on ZENRELORModel and Tabelle, not on this class.
        /// </summary>
        [LunghezzaMax(20)]
        public Tabelle ColoreBookingOccupata
        {
            get { return colorebookingoccupata; }
            set
            {
                colorebookingoccupata = value;
                OnPropertyChanged("ColoreBookingOccupata");
            }
        }
        /// <summary>
        /// Same LunghezzaMax(20) rule as ColoreBookingOccupata. All eight colour properties carry
        /// it, and all start as null references until assigned.
        /// </summary>
        private Tabelle colorebookingprenotata;
        [LunghezzaMax(20)]
        public Tabelle ColoreBookingPrenotata
        {
            get { return colorebookingprenotata; }
            set
            {
                colorebookingprenotata = value;
                OnPropertyChanged("ColoreBookingPrenotata");
            }
        }
        private Tabelle coloretableauoccupata;
        [LunghezzaMax(20)]
        public Tabelle ColoreTableauOccupata
        {
            get { return coloretableauoccupata; }
            set
            {
                coloretableauoccupata = value;
                OnPropertyChanged("ColoreTableauOccupata");
            }
        }
        private Tabelle coloretableaulibera;
        [LunghezzaMax(20)]
        public Tabelle ColoreTableauLibera
        {
            get { return coloretableaulibera; }
            set
            {
                coloretableaulibera = value;
                OnPropertyChanged("ColoreTableauLibera");
            }
        }
        private Tabelle coloretableauarrivo;
        [LunghezzaMax(20)]
        public Tabelle ColoreTableauArrivo
        {
            get { return coloretableauarrivo; }
            set
            {
                coloretableauarrivo = value;
                OnPropertyChanged("ColoreTableauArrivo");
            }
        }
        private Tabelle coloretableaupartenza;
        [LunghezzaMax(20)]
        public Tabelle ColoreTableauPartenza
        {
            get { return coloretableaupartenza; }
            set
            {
                coloretableaupartenza = value;
                OnPropertyChanged("ColoreTableauPartenza");
            }
        }
        private Tabelle coloretableaupartenzaarrivo;
        [LunghezzaMax(20)]
        public Tabelle ColoreTableauPartenzaArrivo
        {
            get { return coloretableaupartenzaarrivo; }
            set
            {
                coloretableaupartenzaarrivo = value;
                OnPropertyChanged("ColoreTableauPartenzaArrivo");
            }
        }
        private Tabelle coloretableauchiusa;
        [LunghezzaMax(20)]
        public Tabelle ColoreTableauChiusa
        {
            get { return coloretableauchiusa; }
            set
            {
                coloretableauchiusa = value;
                OnPropertyChanged("ColoreTableauChiusa");
            }
        }
        /// <summary>
        /// A nullable id where null means none is set, which is distinct from 0. Callers should
        /// test HasValue rather than rely on a default.
        /// </summary>
        private int? idctrhotel;
        public int? IdCtrHotel
        {
            get { return idctrhotel; }
            set
            {
                idctrhotel = value;
                OnPropertyChanged("IdCtrHotel");
            }
        }
        /// <summary>
        /// Another nullable id. Nothing here links it to IdCtrHotel, so either can be set without
        /// the other.
        /// </summary>
        private int? idarrangiamentodefault;
        public int? IdArrangiamentoDefault
        {
            get { return idarrangiamentodefault; }
            set
            {
                idarrangiamentodefault = value;
                OnPropertyChanged("IdArrangiamentoDefault");
            }
        }
        /// <summary>
        /// A free string with no length attribute, unlike the colour and grouping members, so no
        /// limit is declared for it.
        /// </summary>
        private string tipoimpegnobooking;
        public string TipoImpegnoBooking
        {
            get { return tipoimpegnobooking; }
            set
            {
                tipoimpegnobooking = value;
                OnPropertyChanged("TipoImpegnoBooking");
            }
        }
        /// <summary>
        /// The bill layout numbers from here to ContoMargineDestro are nullable ints with no range
        /// check. Zero, negative or null values are stored exactly as given, so code that lays out
        /// the bill has to cope with each of them.
        /// </summary>
        private int? contonumerorighe;
        public int? ContoNumeroRighe
        {
            get { return contonumerorighe; }
            set
            {
                contonumerorighe = value;
                OnPropertyChanged("ContoNumeroRighe");
            }
        }
        private int? contomarginesuperiore;
        public int? ContoMargineSuperiore
        {
            get { return contomarginesuperiore; }
            set
            {
                contomarginesuperiore = value;
                OnPropertyChanged("ContoMargineSuperiore");
            }
        }
        private int? contomarginesinistro;
        public int? ContoMargineSinistro
        {
            get { return contomarginesinistro; }
            set
            {
                contomarginesinistro = value;
                OnPropertyChanged("ContoMargineSinistro");
            }
        }
        private int? contomarginedestro;
        public int? ContoMargineDestro
        {
            get { return contomarginedestro; }
            set
            {
                contomarginedestro = value;
                OnPropertyChanged("ContoMargineDestro");
            }
        }
        /// <summary>
        /// LunghezzaMax(1) declares a single-character limit for this code. A value such as "AB"
        /// breaks the declared rule even though the setter stores it.
        /// </summary>
        private string contotiporaggruppamento;
        [LunghezzaMax(1)]
        public string ContoTipoRaggruppamento
        {
            get { return contotiporaggruppamento; }
            set
            {
                contotiporaggruppamento = value;
                OnPropertyChanged("ContoTipoRaggruppamento");
            }
        }
        /// <summary>
        /// A tri-state flag: null is a third value beside true and false. A reader must choose how
        /// to treat it, for example with GetValueOrDefault(), which yields false.
        /// </summary>
        private bool? swcontoproforma;
        public bool? swContoProForma
        {
            get { return swcontoproforma; }
            set
            {
                swcontoproforma = value;
                OnPropertyChanged("swContoProForma");
            }
        }
        private bool? swcontostampaincassi;
        public bool? swContoStampaIncassi
        {
            get { return swcontostampaincassi; }
            set
            {
                swcontostampaincassi = value;
                OnPropertyChanged("swContoStampaIncassi");
            }
        }
        private bool? swcontocopiainterna;
        public bool? swContoCopiaInterna
        {
            get { return swcontocopiainterna; }
            set
            {
                swcontocopiainterna = value;
                OnPropertyChanged("swContoCopiaInterna");
            }
        }
        /// <summary>
        /// A nullable id like IdCtrHotel, so null and 0 are different states.
        /// </summary>
        private int? idcanale;
        public int? IdCanale
        {
            get { return idcanale; }
            set
            {
                idcanale = value;
                OnPropertyChanged("IdCanale");
            }
        }
        /// <summary>
        /// The byte? type limits the stored count to 0 through 255. Assigning a larger int needs an
        /// explicit cast, which wraps in an unchecked context, so 300 becomes 44.
        /// </summary>
        private byte? giornicancellazionedati;
        public byte? GiorniCancellazioneDati
        {
            get { return giornicancellazionedati; }
            set
            {
                giornicancellazionedati = value;
                OnPropertyChanged("GiorniCancellazioneDati");
            }
        }
        /// <summary>
        /// An unbounded string with no length attribute; it is null until assigned.
        /// </summary>
        private string resoconto;
        public string Resoconto
        {
            get { return resoconto; }
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }
        /// <summary>
        /// Nullable like the bill flags, so null has to be handled apart from false.
        /// </summary>
        private bool? swinvioschedinechiusura;
        public bool? swInvioSchedineChiusura
        {
            get { return swinvioschedinechiusura; }
            set
            {
                swinvioschedinechiusura = value;
                OnPropertyChanged("swInvioSchedineChiusura");
            }
        }
        /// <summary>
        /// Leaves every field at its default: Id is 0, DataLavoro is DateTime.MinValue, and every
        /// nullable member and reference is null.
        /// </summary>
        public Obvitix()
        {

        }

    }
}
