/*
 * Holds one year's data for a taxonomy node, keyed by IdTassonomia and Anno. It adds nullable
 * text, weight, date, order, flag and total-link fields. Each setter raises OnPropertyChanged for
 * its own property only. The indexer requires IdTassonomia and Anno to be non-zero and resets
 * IsValid on every read.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace SettoriAttivita.Model
{
    public class Tassonomiabilanciesercizi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// An int, the same type as Tassonomiabilanci.Id. It reads 0 until set, which the indexer
        /// reports as missing.
        /// </summary>
        private int idtassonomia;
        /// <summary>
        /// Non-nullable, so an unset year reads 0 and fails validation.
        /// </summary>
        private int anno;
        private string tassonomiaxblr;
        private string balance;
        private int? peso;
        /// <summary>
        /// Nullable, so a missing date is null rather than DateTime.MinValue.
        /// </summary>
        private DateTime? datatassonomia;
        private int? ordine;
        private bool? swcalcolato;
        /// <summary>
        /// A nullable bool, not the WPF FontWeight type, despite the name.
        /// </summary>
        private bool? fontweight;
        private int? idtotale;
        /// <summary>
        /// A nullable int, unlike the one-character sign strings used in Raccorditassonomia.
        /// </summary>
        private int? segnototale;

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

        [LunghezzaMax(300)]
        public string TassonomiaXblr
        {
            get { return tassonomiaxblr; }
            set
            {
                tassonomiaxblr = value;
                OnPropertyChanged(nameof(TassonomiaXblr));
            }
        }

        [LunghezzaMax(6)]
        public string Balance
        {
            get { return balance; }
            set
            {
                balance = value;
                OnPropertyChanged(nameof(Balance));
            }
        }

        public int? Peso
        {
            get { return peso; }
            set
            {
                peso = value;
                OnPropertyChanged(nameof(Peso));
            }
        }

        public DateTime? DataTassonomia
        {
            get { return datatassonomia; }
            set
            {
                datatassonomia = value;
                OnPropertyChanged(nameof(DataTassonomia));
            }
        }

        public int? Ordine
        {
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged(nameof(Ordine));
            }
        }

        public bool? swCalcolato
        {
            get { return swcalcolato; }
            set
            {
                swcalcolato = value;
                OnPropertyChanged(nameof(swCalcolato));
            }
        }

        public bool? FontWeight
        {
            get { return fontweight; }
            set
            {
                fontweight = value;
                OnPropertyChanged(nameof(FontWeight));
            }
        }

        public int? IdTotale
        {
            get { return idtotale; }
            set
            {
                idtotale = value;
                OnPropertyChanged(nameof(IdTotale));
            }
        }

        public int? SegnoTotale
        {
            get { return segnototale; }
            set
            {
                segnototale = value;
                OnPropertyChanged(nameof(SegnoTotale));
            }
        }

        /// <summary>
        /// Always null, so only per-column messages from the indexer are produced.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // The rules test only for 0, so a negative IdTassonomia or Anno passes. Example:
                // Anno = 0 with IdTassonomia = 7 gives the message only when Anno is asked for,
                // but leaves IsValid false for any column.
                IsValid = true;
                var error = "Campo obbligatorio";
                string result = null;

                if (IdTassonomia == 0) { IsValid = false; if (columnName == nameof(IdTassonomia)) result = error; }
                if (Anno == 0) { IsValid = false; if (columnName == nameof(Anno)) result = error; }
                return result;

            }
        }

    }
}
