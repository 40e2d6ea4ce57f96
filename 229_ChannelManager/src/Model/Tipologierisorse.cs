/*
 * Holds one room-type row as a bindable ZENRELORModel whose setters store the field and then call
 * OnPropertyChanged with the property's name. Five read-only VisualCodeChannelManager properties
 * each turn an IdChannelManager/CodiceChannelManager pair with the same suffix into one display
 * string, and they prefer the numeric id. These display properties have no setter, so the only
 * path by which they refresh is through the setters of their two inputs. All other members are
 * independent of one another.
 */
using Libreria;

namespace ChannelManager.Model
{
    /// <summary>
    /// Bindable room type carrying up to five channel id/code slots (no suffix and 1..4). Each slot
    /// has a read-only display value that needs an explicit notification from both of bridator inputs.
    /// </summary>
    public class Tipologierisorse : ZENRELORModel
    {
        /// <summary>
        /// Backing fields. A direct write stores the value without any notification, including the
        /// VisualCodeChannelManager ones, so bound views keep stale values; assign through the
        /// property instead.
        /// </summary>
        private int id;
        private string tipo;
        private string codice;
        private string descrizione;
        private short? numeroletti;
        private bool? swoverbooking;
        private int? idservizi;
        private int? idctrhotel;
        private bool? swstampalibroscarico;
        private bool swcodicetipo;
        private bool? swobsoleto;
        private string colore;
        private int? ordine;
        /// <summary>
        /// Each of the five id/code pairs (no suffix, then 1 to 4) feeds only the display property
        /// with the matching suffix. A wrong suffix in a notification string would refresh the
        /// wrong slot and leave the edited one stale.
        /// </summary>
        private int? idchannelmanager;
        private int? idchannelmanager1;
        private int? idchannelmanager2;
        private int? idchannelmanager3;
        private int? idchannelmanager4;
        private string codicechannelmanager;
        private string codicechannelmanager1;
        private string codicechannelmanager2;
        private string codicechannelmanager3;
        private string codicechannelmanager4;
        private decimal? percentualevariazioneprezzo;
        private bool? swprezzobase;
        private int? idtipologiasostitutiva;

        /// <summary>
        /// Id is a non-nullable int and reads 0 until it is assigned.
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");

            }
        }

        public string Tipo
        {
            get
            {
                return tipo;
            }

            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");

            }
        }

        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");

            }
        }

        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");

            }
        }

        /// <summary>
        /// short? limits the value to -32768..32767. Null is distinct from 0, and no lower bound is
        /// enforced.
        /// </summary>
        public short? NumeroLetti
        {
            get
            {
                return numeroletti;
            }

            set
            {
                numeroletti = value;
                OnPropertyChanged("NumeroLetti");

            }
        }

        public bool? swOverbooking
        {
            get
            {
                return swoverbooking;
            }

            set
            {
                swoverbooking = value;
                OnPropertyChanged("swOverbooking");

            }
        }

        public int? IdServizi
        {
            get
            {
                return idservizi;
            }

            set
            {
                idservizi = value;
                OnPropertyChanged("IdServizi");

            }
        }

        public int? IdCtrHotel
        {
            get
            {
                return idctrhotel;
            }

            set
            {
                idctrhotel = value;
                OnPropertyChanged("IdCtrHotel");

            }
        }

        public bool? swStampaLibroScarico
        {
            get
            {
                return swstampalibroscarico;
            }

            set
            {
                swstampalibroscarico = value;
                OnPropertyChanged("swStampaLibroScarico");

            }
        }

        /// <summary>
        /// swCodiceTipo is the only non-nullable flag in this class. It defaults to false and can
        /// never be null, so checks such as == true never meet a missing value here.
        /// </summary>
        public bool swCodiceTipo
        {
            get
            {
                return swcodicetipo;
            }

            set
            {
                swcodicetipo = value;
                OnPropertyChanged("swCodiceTipo");

            }
        }

        public bool? swObsoleto
        {
            get
            {
                return swobsoleto;
            }

            set
            {
                swobsoleto = value;
                OnPropertyChanged("swObsoleto");

            }
        }

        public string Colore
        {
            get
            {
                return colore;
            }

            set
            {
                colore = value;
                OnPropertyChanged("Colore");

            }
        }

        public int? Ordine
        {
            get
            {
                return ordine;
            }

            set
            {
                ordine = value;
                OnPropertyChanged("Ordine");

            }
        }

        /// <summary>
        /// After storing the id, the setter also announces VisualCodeChannelManager, because that
        /// getter reads this field. The assignment comes first, so a listener that reads the
        /// display value again gets the new result. Changing the id from 5 to null switches the
        /// display from "5" to whatever CodiceChannelManager holds.
        /// </summary>
        public int? IdChannelManager
        {
            get
            {
                return idchannelmanager;
            }

            set
            {
                idchannelmanager = value;
                OnPropertyChanged("IdChannelManager");
                OnPropertyChanged("VisualCodeChannelManager");

            }
        }

        /// <summary>
        /// Same pattern for slot 1. The second notification must name VisualCodeChannelManager1,
        /// not the unsuffixed property, or slot 1's display stays stale.
        /// </summary>
        public int? IdChannelManager1
        {
            get
            {
                return idchannelmanager1;
            }

            set
            {
                idchannelmanager1 = value;
                OnPropertyChanged("IdChannelManager1");
                OnPropertyChanged("VisualCodeChannelManager1");

            }
        }

        public int? IdChannelManager2
        {
            get
            {
                return idchannelmanager2;
            }

            set
            {
                idchannelmanager2 = value;
                OnPropertyChanged("IdChannelManager2");
                OnPropertyChanged("VisualCodeChannelManager2");

            }
        }

        public int? IdChannelManager3
        {
            get
            {
                return idchannelmanager3;
            }

            set
            {
                idchannelmanager3 = value;
                OnPropertyChanged("IdChannelManager3");
                OnPropertyChanged("VisualCodeChannelManager3");

            }
        }

        public int? IdChannelManager4
        {
            get
            {
                return idchannelmanager4;
            }

            set
            {
                idchannelmanager4 = value;
                OnPropertyChanged("IdChannelManager4");
                OnPropertyChanged("VisualCodeChannelManager4");

            }
        }

        /// <summary>
        /// The code setter also announces the display property, even though the code is shown only
        /// while IdChannelManager is null. When an id is present, the extra notification leaves the
        /// display value unchanged.
        /// </summary>
        public string CodiceChannelManager
        {
            get
            {
                return codicechannelmanager;
            }

            set
            {
                codicechannelmanager = value;
                OnPropertyChanged("CodiceChannelManager");
                OnPropertyChanged("VisualCodeChannelManager");

            }
        }

        public string CodiceChannelManager1
        {
            get
            {
                return codicechannelmanager1;
            }

            set
            {
                codicechannelmanager1 = value;
                OnPropertyChanged("CodiceChannelManager1");
                OnPropertyChanged("VisualCodeChannelManager1");

            }
        }

        public string CodiceChannelManager2
        {
            get
            {
                return codicechannelmanager2;
            }

            set
            {
                codicechannelmanager2 = value;
                OnPropertyChanged("CodiceChannelManager2");
                OnPropertyChanged("VisualCodeChannelManager2");

            }
        }

        public string CodiceChannelManager3
        {
            get
            {
                return codicechannelmanager3;
            }

            set
            {
                codicechannelmanager3 = value;
                OnPropertyChanged("CodiceChannelManager3");
                OnPropertyChanged("VisualCodeChannelManager3");

            }
        }

        public string CodiceChannelManager4
        {
            get
            {
                return codicechannelmanager4;
            }

            set
            {
                codicechannelmanager4 = value;
                OnPropertyChanged("CodiceChannelManager4");
                OnPropertyChanged("VisualCodeChannelManager4");

            }
        }

        /// <summary>
        /// Stored as decimal? with no range check, so negative values are accepted, and null and 0
        /// stay distinct.
        /// </summary>
        public decimal? PercentualeVariazionePrezzo
        {
            get
            {
                return percentualevariazioneprezzo;
            }

            set
            {
                percentualevariazioneprezzo = value;
                OnPropertyChanged("PercentualeVariazionePrezzo");

            }
        }

        public bool? swPrezzoBase
        {
            get
            {
                return swprezzobase;
            }

            set
            {
                swprezzobase = value;
                OnPropertyChanged("swPrezzoBase");

            }
        }

        /// <summary>
        /// A nullable int stored as given; no lookup and no comparison with Id takes place here.
        /// </summary>
        public int? IdTipologiaSostitutiva
        {
            get
            {
                return idtipologiasostitutiva;
            }

            set
            {
                idtipologiasostitutiva = value;
                OnPropertyChanged("IdTipologiaSostitutiva");

            }
        }

        /// <summary>
        /// Returns the id as text when it has a value, otherwise the code string. Id 42 with code
        /// "ABC" gives "42", Id null with "ABC" gives "ABC", and both null gives null. An id of 0
        /// still has a value, so the display shows "0" and hides the code.
        /// </summary>
        public string VisualCodeChannelManager
        {
            get { return idchannelmanager.HasValue ? idchannelmanager.ToString() : codicechannelmanager; }
        }
        /// <summary>
        /// Slots 1 to 4 repeat the same rule with their own suffixed fields. Each getter reads its
        /// fields directly, so it returns the stored values even when the matching notification was
        /// never raised.
        /// </summary>
        public string VisualCodeChannelManager1
        {
            get { return idchannelmanager1.HasValue ? idchannelmanager1.ToString() : codicechannelmanager1; }
        }
        public string VisualCodeChannelManager2
        {
            get { return idchannelmanager2.HasValue ? idchannelmanager2.ToString() : codicechannelmanager2; }
        }
        public string VisualCodeChannelManager3
        {
            get { return idchannelmanager3.HasValue ? idchannelmanager3.ToString() : codicechannelmanager3; }
        }
        public string VisualCodeChannelManager4
        {
            get { return idchannelmanager4.HasValue ? idchannelmanager4.ToString() : codicechannelmanager4; }
        }


        /// <summary>
        /// Selezione is a plain auto-property with no notification. A view bound to it does not
        /// refresh when code changes the value, unlike every other member of this class.
        /// </summary>
        public bool Selezione { get; set; }
    }
}
