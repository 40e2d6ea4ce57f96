/*
 * Holds one link row that ties a taxonomy entry to an optional activity sector and an optional
 * accounting sheet. It also carries optional positive, negative and Ni taxonomy ids with their
 * sign strings, a year, and four text fields. Every setter stores its value, then calls
 * OnPropertyChanged with its own property name, so each field notifies alone. Validation runs
 * through the IDataErrorInfo indexer, which also recomputes the inherited IsValid flag each time
 * it is read.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace SettoriAttivita.Model
{
    /// <summary>
    /// The non-nullable Id and IdTassonomia read 0 until assigned, and the indexer treats 0 in
    /// IdTassonomia as missing. The nullable ids stay null when no link is set.
    /// </summary>
    public class Raccorditassonomia : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idtassonomia;
        private string tipo;
        /// <summary>
        /// Declared short, the same type as Settoriattivita.Id and Settoriattivitaconti.IdSettore,
        /// so values pass between them without conversion.
        /// </summary>
        private short? idsettoreattivita;
        private int? idschedacontabile;
        private int? idtassonomiapositivo;
        private int? idtassonomianegativo;
        private string segnopositivo;
        private string segnonegativo;
        private string tiporaccordo;
        private int? idtassonomiani;
        private string segnoni;
        /// <summary>
        /// Nullable, so an unset year is null rather than 0. The indexer does not check it.
        /// </summary>
        private int ? esercizio;
        private string tassonomia;
        private string positivo;
        private string negativo;
        private string notaintegrativa;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        public int IdTassonomia
        {
            get { return idtassonomia; }
            set
            {
                idtassonomia = value;
                OnPropertyChanged(nameof(IdTassonomia));
            }
        }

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

        public short? IdSettoreAttivita
        {
            get { return idsettoreattivita; }
            set
            {
                idsettoreattivita = value;
                OnPropertyChanged(nameof(IdSettoreAttivita));
            }
        }

        public int? IdSchedaContabile
        {
            get { return idschedacontabile; }
            set
            {
                idschedacontabile = value;
                OnPropertyChanged(nameof(IdSchedaContabile));
            }
        }

        public int? IdTassonomiaPositivo
        {
            get { return idtassonomiapositivo; }
            set
            {
                idtassonomiapositivo = value;
                OnPropertyChanged(nameof(IdTassonomiaPositivo));
            }
        }

        public int? IdTassonomiaNegativo
        {
            get { return idtassonomianegativo; }
            set
            {
                idtassonomianegativo = value;
                OnPropertyChanged(nameof(IdTassonomiaNegativo));
            }
        }

        [LunghezzaMax(1)]
        public string SegnoPositivo
        {
            get { return segnopositivo; }
            set
            {
                segnopositivo = value;
                OnPropertyChanged(nameof(SegnoPositivo));
            }
        }

        [LunghezzaMax(1)]
        public string SegnoNegativo
        {
            get { return segnonegativo; }
            set
            {
                segnonegativo = value;
                OnPropertyChanged(nameof(SegnoNegativo));
            }
        }

        [LunghezzaMax(1)]
        public string TipoRaccordo
        {
            get { return tiporaccordo; }
            set
            {
                tiporaccordo = value;
                OnPropertyChanged(nameof(TipoRaccordo));
            }
        }

        /// <summary>
        /// Optional link to a Tassonomiani item, with bridator own sign in SegnoNi.
        /// </summary>
        public int? IdTassonomiaNi
        {
            get { return idtassonomiani; }
            set
            {
                idtassonomiani = value;
                OnPropertyChanged(nameof(IdTassonomiaNi));
            }
        }

        [LunghezzaMax(1)]
        public string SegnoNi
        {
            get { return segnoni; }
            set
            {
                segnoni = value;
                OnPropertyChanged(nameof(SegnoNi));
            }
        }

        [CifreIntere(4)]
        public int? Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged(nameof(Esercizio));
            }
        }

        /// <summary>
        /// Always null, so no object-level message is produced. Errors surface only per column
        /// through the indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Returns "Campo obbligatorio" only for the column being asked about, and only if that
        /// column breaks a rule. Any other column gets null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first and then every rule runs whatever columnName is, so after
                // any query it reflects the whole object. Example: with IdTassonomia = 5 and Tipo
                // empty, asking for IdTassonomia returns null yet leaves IsValid false.
                IsValid = true;
                var error = "Campo obbligatorio";
                string result = null;

                // Only 0 counts as missing, so a negative id passes this check.
                if (IdTassonomia == 0) { IsValid = false; if (columnName == nameof(IdTassonomia)) result = error; }
                if (String.IsNullOrEmpty(Tipo)) { IsValid = false; if (columnName == nameof(Tipo)) result = error; }

                return result;

            }
        }

        /// <summary>
        /// Tassonomia, Positivo, Negativo and NotaIntegrativa carry no attributes and are not
        /// checked by the indexer. They are plain notifying strings.
        /// </summary>
        public string Tassonomia
        {
            get
            {
                return tassonomia;
            }
            set
            {
                tassonomia = value;
                OnPropertyChanged(nameof(Tassonomia));
            }
        }
        public string Positivo
        {
            get
            {
                return positivo;
            }
            set
            {
                positivo = value;
                OnPropertyChanged(nameof(Positivo));
            }
        }
        public string Negativo
        {
            get
            {
                return negativo;
            }
            set
            {
                negativo = value;
                OnPropertyChanged(nameof(Negativo));
            }
        }
        public string NotaIntegrativa
        {
            get
            {
                return notaintegrativa;
            }
            set
            {
                notaintegrativa = value;
                OnPropertyChanged(nameof(NotaIntegrativa));
            }
        }
    }
}
