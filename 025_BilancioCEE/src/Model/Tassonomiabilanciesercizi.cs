/*
 * Holds per-year data for one taxonomy item (IdTassonomia, Anno): an external taxonomy string, a
 * balance string, weight, date, order, a computed flag, and a total link with its sign. It also
 * carries view state (FontWeight, Visibility, an enabled flag) and a copy of the taxonomy code.
 * Setters store their value and notify with the property name. The indexer requires IdTassonomia
 * and Anno to be non-zero and nothing else.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.Windows;

namespace BilancioCEE.Model
{
    public class Tassonomiabilanciesercizi : ZENRELORModel, IDataErrorInfo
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
        private int idtassonomia;
        public int IdTassonomia
        {
            get { return idtassonomia; }
            set
            {
                idtassonomia = value;
                OnPropertyChanged(nameof(IdTassonomia));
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

        private string tassonomiaxblr;
        /// <summary>
        /// The setter stores text of any length, even though the declared maximum is 300.
        /// </summary>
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

        private string balance;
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

        /// <summary>
        /// Peso is nullable and is not validated.
        /// </summary>
        private int? peso;
        public int? Peso
        {
            get { return peso; }
            set
            {
                peso = value;
                OnPropertyChanged(nameof(Peso));
            }
        }

        /// <summary>
        /// Because the type is DateTime?, a missing date is null rather than DateTime.MinValue.
        /// </summary>
        private DateTime? datatassonomia;
        public DateTime? DataTassonomia
        {
            get { return datatassonomia; }
            set
            {
                datatassonomia = value;
                OnPropertyChanged(nameof(DataTassonomia));
            }
        }

        private int? ordine;
        public int? Ordine
        {
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged(nameof(Ordine));
            }
        }

        /// <summary>
        /// The flag has three states, and null means it was not set.
        /// </summary>
        private bool? swcalcolato;
        public bool? swCalcolato
        {
            get { return swcalcolato; }
            set
            {
                swcalcolato = value;
                OnPropertyChanged(nameof(swCalcolato));
            }
        }

        /// <summary>
        /// IdTotale and SegnoTotale are separate nullable values, so one can be set without the
        /// other and the class never combines them. SegnoTotale is an int?, unlike the string sign
        /// fields of Raccorditassonomia.
        /// </summary>
        private int? idtotale;
        public int? IdTotale
        {
            get { return idtotale; }
            set
            {
                idtotale = value;
                OnPropertyChanged(nameof(IdTotale));
            }
        }

        private int? segnototale;
        public int? SegnoTotale
        {
            get { return segnototale; }
            set
            {
                segnototale = value;
                OnPropertyChanged(nameof(SegnoTotale));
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
                // IsValid is reset, then two checks follow. For example, with IdTassonomia 12 and
                // Anno 0, a query for "IdTassonomia" returns null while IsValid becomes false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (IdTassonomia == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTassonomia") ret = MESSAGE;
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
        /// This WPF value is kept on the model so a bound view can style each row, and it is not
        /// validated.
        /// </summary>
        private FontWeight fontweight;
        public FontWeight FontWeight
        {
            get { return fontweight; }
            set
            {
                fontweight = value;
                OnPropertyChanged(nameof(FontWeight));
            }
        }

        /// <summary>
        /// Until it is assigned, the value is the enum default, Visibility.Visible.
        /// </summary>
        private Visibility swvisibile;
        public Visibility swVisibile
        {
            get { return swvisibile; }
            set
            {
                swvisibile = value;
                OnPropertyChanged(nameof(swVisibile));
            }
        }

        /// <summary>
        /// The flag is false until assigned.
        /// </summary>
        private bool swenabled;
        public bool swEnabled
        {
            get { return swenabled; }
            set
            {
                swenabled = value;
                OnPropertyChanged(nameof(swEnabled));
            }
        }

        /// <summary>
        /// Tassonomia has no length attribute here, unlike Tassonomiabilanci.Tassonomia with its
        /// maximum of 10, and it is not validated.
        /// </summary>
        private string tassonomia;
        public string Tassonomia
        {
            get { return tassonomia; }
            set
            {
                tassonomia = value;
                OnPropertyChanged(nameof(Tassonomia));
            }
        }

        /// <summary>
        /// IdOld is a plain auto-property without notification.
        /// </summary>
        public int IdOld { get; set; }
    }
}
