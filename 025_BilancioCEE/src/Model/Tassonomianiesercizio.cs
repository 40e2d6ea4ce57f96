/*
 * Places one Tassonomiani entry (IdTassonomiaNi) for a year at Riga/Colonna positions for the
 * current and previous year, with an optional schedule id, a type letter, total positions and two
 * display descriptions. Setters store their value and notify with the property name. The indexer
 * requires IdTassonomiaNi and Anno to be non-zero. All positions are optional.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioCEE.Model
{
    public class Tassonomianiesercizio : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// The indexer treats 0 as missing.
        /// </summary>
        private int idtassonomiani;
        public int IdTassonomiaNi
        {
            get { return idtassonomiani; }
            set
            {
                idtassonomiani = value;
                OnPropertyChanged(nameof(IdTassonomiaNi));
            }
        }

        private int anno;
        [CifreIntere(4)]
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged(nameof(Anno));
            }
        }

        /// <summary>
        /// The position fields are nullable, with null meaning unset. The four-digit attribute does
        /// not stop the setter, and none of them is validated.
        /// </summary>
        private int? riga;
        [CifreIntere(4)]
        public int? Riga
        {
            get { return riga; }
            set
            {
                riga = value;
                OnPropertyChanged(nameof(Riga));
            }
        }

        private int? colonna;
        [CifreIntere(4)]
        public int? Colonna
        {
            get { return colonna; }
            set
            {
                colonna = value;
                OnPropertyChanged(nameof(Colonna));
            }
        }

        /// <summary>
        /// The previous-year positions are independent of the current ones, so setting one never
        /// changes the other.
        /// </summary>
        private int? rigaannoprecedente;
        [CifreIntere(4)]
        public int? RigaAnnoPrecedente
        {
            get { return rigaannoprecedente; }
            set
            {
                rigaannoprecedente = value;
                OnPropertyChanged(nameof(RigaAnnoPrecedente));
            }
        }

        private int? colonnaannoprecedente;
        [CifreIntere(4)]
        public int? ColonnaAnnoPrecedente
        {
            get { return colonnaannoprecedente; }
            set
            {
                colonnaannoprecedente = value;
                OnPropertyChanged(nameof(ColonnaAnnoPrecedente));
            }
        }

        /// <summary>
        /// IdProspetto is nullable and optional here, whereas Profiliniprospetti.IdProspetto is an
        /// int that must be non-zero.
        /// </summary>
        private int? idprospetto;
        public int? IdProspetto
        {
            get { return idprospetto; }
            set
            {
                idprospetto = value;
                OnPropertyChanged(nameof(IdProspetto));
            }
        }

        /// <summary>
        /// The declared maximum is one character, but the setter stores any text.
        /// </summary>
        private string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        /// <summary>
        /// The three total fields are nullable and independent of each other.
        /// </summary>
        private int? rigatotale;
        [CifreIntere(4)]
        public int? RigaTotale
        {
            get { return rigatotale; }
            set
            {
                rigatotale = value;
                OnPropertyChanged(nameof(RigaTotale));
            }
        }

        private int? rigatotaleannoprecedente;
        [CifreIntere(4)]
        public int? RigaTotaleAnnoPrecedente
        {
            get { return rigatotaleannoprecedente; }
            set
            {
                rigatotaleannoprecedente = value;
                OnPropertyChanged(nameof(RigaTotaleAnnoPrecedente));
            }
        }

        private int? totalerigo;
        [CifreIntere(4)]
        public int? TotaleRigo
        {
            get { return totalerigo; }
            set
            {
                totalerigo = value;
                OnPropertyChanged(nameof(TotaleRigo));
            }
        }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset, then two checks follow. For example, with IdTassonomiaNi 7 and
                // Anno 0, a query for "Riga" returns null while IsValid becomes false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (IdTassonomiaNi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTassonomiaNi") ret = MESSAGE;
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno") ret = MESSAGE;
                }
                return ret;
            }
        }

        /// <summary>
        /// The two descriptions are declared after the indexer, have no length attribute and take
        /// no part in validation.
        /// </summary>
        string descrizioneprospetto;
        public string DescrizioneProspetto
        {
            get { return descrizioneprospetto; }
            set
            {
                descrizioneprospetto = value;
                OnPropertyChanged(nameof(DescrizioneProspetto));
            }
        }

        string descrizionebreve;
        public string DescrizioneBreve
        {
            get { return descrizionebreve; }
            set
            {
                descrizionebreve = value;
                OnPropertyChanged(nameof(DescrizioneBreve));
            }
        }
    }
}
