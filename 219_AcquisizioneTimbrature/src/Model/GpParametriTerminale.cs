/*
 * Layout settings for one terminal type. For each of nine items (company, badge, day, month, year,
 * hour, minutes, direction and terminal), one field holds a position and another a length. It also
 * holds a description, an export path and the VersoCarattereIngresso string. Each setter stores
 * the value and then calls the inherited OnPropertyChanged with the property name as a literal
 * string. The position/length pairs are separate nullable ints. The class itself never checks that
 * a pair is complete or that two items avoid overlap.
 */
using Libreria;

namespace AcquisizioneTimbrature.Model
{
    public class GpParametriTerminale: ZENRELORModel
    {
        /// <summary>
        /// The backing fields are written only through their properties, so every change sends a
        /// notification.
        /// </summary>
        private int id;
        private string? descrizione;
        private int? aziendaposizione;
        private int? aziendalunghezza;
        private int? badgeposizione;
        private int? badgelunghezza;
        private int? giornoposizione;
        private int? giornolunghezza;
        private int? meseposizione;
        private int? meselunghezza;
        private int? annoposizione;
        private int? annolunghezza;
        private int? oraposizione;
        private int? oralunghezza;
        private int? minutiposizione;
        private int? minutilunghezza;
        private int? versoposizione;
        private int? versolunghezza;
        private int? terminaleposizione;
        private int? terminalelunghezza;
        /// <summary>
        /// Tagged LunghezzaMax(50) on its property, which is the widest limit tag in the class.
        /// </summary>
        private string? pathesportafile;
        /// <summary>
        /// Tagged LunghezzaMax(1), like Gptimbrature.Verso.
        /// </summary>
        private string? versocarattereingresso;

        /// <summary>
        /// The only non-nullable member, so a new instance starts at 0 rather than null.
        /// </summary>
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
        /// Tagged LunghezzaMax(30). The setter does not check the length itself.
        /// </summary>
        [LunghezzaMax(30)]
        public string? Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// Position of the company code. Like every Posizione and Lunghezza member, it carries
        /// CifreIntere(4).
        /// </summary>
        [CifreIntere(4)]
        public int? AziendaPosizione
        {
            get { return aziendaposizione; }
            set
            {
                aziendaposizione = value;
                OnPropertyChanged("AziendaPosizione");
            }
        }
        /// <summary>
        /// Pairs with AziendaPosizione. Setting one does not change or notify the other.
        /// </summary>
        [CifreIntere(4)]
        public int? AziendaLunghezza
        {
            get { return aziendalunghezza; }
            set
            {
                aziendalunghezza = value;
                OnPropertyChanged("AziendaLunghezza");
            }
        }
        /// <summary>
        /// Position and length of the badge number in the same layout.
        /// </summary>
        [CifreIntere(4)]
        public int? BadgePosizione
        {
            get { return badgeposizione; }
            set
            {
                badgeposizione = value;
                OnPropertyChanged("BadgePosizione");
            }
        }
        [CifreIntere(4)]
        public int? BadgeLunghezza
        {
            get { return badgelunghezza; }
            set
            {
                badgelunghezza = value;
                OnPropertyChanged("BadgeLunghezza");
            }
        }
        /// <summary>
        /// Day, month and year each get their own pair here, not one date field.
        /// </summary>
        [CifreIntere(4)]
        public int? GiornoPosizione
        {
            get { return giornoposizione; }
            set
            {
                giornoposizione = value;
                OnPropertyChanged("GiornoPosizione");
            }
        }
        [CifreIntere(4)]
        public int? GiornoLunghezza
        {
            get { return giornolunghezza; }
            set
            {
                giornolunghezza = value;
                OnPropertyChanged("GiornoLunghezza");
            }
        }
        /// <summary>
        /// Month pair. Its setters work the same way as the day and year pairs.
        /// </summary>
        [CifreIntere(4)]
        public int? MesePosizione
        {
            get { return meseposizione; }
            set
            {
                meseposizione = value;
                OnPropertyChanged("MesePosizione");
            }
        }
        [CifreIntere(4)]
        public int? MeseLunghezza
        {
            get { return meselunghezza; }
            set
            {
                meselunghezza = value;
                OnPropertyChanged("MeseLunghezza");
            }
        }
        /// <summary>
        /// Year pair. Its length is a value of its own, independent of the day and month lengths.
        /// </summary>
        [CifreIntere(4)]
        public int? AnnoPosizione
        {
            get { return annoposizione; }
            set
            {
                annoposizione = value;
                OnPropertyChanged("AnnoPosizione");
            }
        }
        [CifreIntere(4)]
        public int? AnnoLunghezza
        {
            get { return annolunghezza; }
            set
            {
                annolunghezza = value;
                OnPropertyChanged("AnnoLunghezza");
            }
        }
        /// <summary>
        /// Hour and minutes use separate pairs, just as day, month and year do.
        /// </summary>
        [CifreIntere(4)]
        public int? OraPosizione
        {
            get { return oraposizione; }
            set
            {
                oraposizione = value;
                OnPropertyChanged("OraPosizione");
            }
        }
        [CifreIntere(4)]
        public int? OraLunghezza
        {
            get { return oralunghezza; }
            set
            {
                oralunghezza = value;
                OnPropertyChanged("OraLunghezza");
            }
        }
        /// <summary>
        /// Minutes pair. Null in either member leaves it unset, because nothing supplies a default.
        /// </summary>
        [CifreIntere(4)]
        public int? MinutiPosizione
        {
            get { return minutiposizione; }
            set
            {
                minutiposizione = value;
                OnPropertyChanged("MinutiPosizione");
            }
        }
        [CifreIntere(4)]
        public int? MinutiLunghezza
        {
            get { return minutilunghezza; }
            set
            {
                minutilunghezza = value;
                OnPropertyChanged("MinutiLunghezza");
            }
        }
        /// <summary>
        /// Position and length of the direction item. The string it is compared with is held in
        /// VersoCarattereIngresso.
        /// </summary>
        [CifreIntere(4)]
        public int? VersoPosizione
        {
            get { return versoposizione; }
            set
            {
                versoposizione = value;
                OnPropertyChanged("VersoPosizione");
            }
        }
        [CifreIntere(4)]
        public int? VersoLunghezza
        {
            get { return versolunghezza; }
            set
            {
                versolunghezza = value;
                OnPropertyChanged("VersoLunghezza");
            }
        }
        /// <summary>
        /// Terminal pair. It has the same CifreIntere(4) tag as Gptimbrature.Terminale.
        /// </summary>
        [CifreIntere(4)]
        public int? TerminalePosizione
        {
            get { return terminaleposizione; }
            set
            {
                terminaleposizione = value;
                OnPropertyChanged("TerminalePosizione");
            }
        }
        /// <summary>
        /// Ends the run of numeric pairs. The two string settings follow.
        /// </summary>
        [CifreIntere(4)]
        public int? TerminaleLunghezza
        {
            get { return terminalelunghezza; }
            set
            {
                terminalelunghezza = value;
                OnPropertyChanged("TerminaleLunghezza");
            }
        }
        /// <summary>
        /// The only path-like setting. Nothing in this class checks its contents.
        /// </summary>
        [LunghezzaMax(50)]
        public string? PathEsportaFile
        {
            get { return pathesportafile; }
            set
            {
                pathesportafile = value;
                OnPropertyChanged("PathEsportaFile");
            }
        }
        /// <summary>
        /// Its nullable string may hold any value. The limit is only the LunghezzaMax(1) tag.
        /// </summary>
        [LunghezzaMax(1)]
        public string? VersoCarattereIngresso
        {
            get { return versocarattereingresso; }
            set
            {
                versocarattereingresso = value;
                OnPropertyChanged("VersoCarattereIngresso");
            }
        }
    }
}
