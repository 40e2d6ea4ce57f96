/*
 * Holds two types: a bindable row linking a service, a structure and a department with five
 * nullable prices, and a collection of Reparti that renders its selected entries as text. The row
 * keeps integer keys, the referenced StruttureRicettive and Reparti objects and description
 * strings side by side, and every setter stores its field then raises a change notification under
 * its own name. The collection's text form is built only from items whose IsSelected is true.
 */
using Libreria;
using LibreriaMagazzino;
using System.Collections.ObjectModel;
using System.Text;
using static Libreria.GestioneDB;

namespace Articoli.Model
{
    public class Servizireparti : ZENRELORModel
    {
        #region declarations

        private int id;
        private int idstrutturaricettiva;
        private int idreparto;
        private decimal? prezzo;
        private decimal? prezzo1;
        private decimal? prezzo2;
        private decimal? prezzo3;
        private decimal? prezzo4;
        private int idservizio;
        /// <summary>
        /// Object references and their Id keys are set separately, so StrutturaRicettiva and
        /// IdStrutturaRicettiva, or Reparto and IdReparto, agree only if callers set both.
        /// </summary>
        private StruttureRicettive strutturaricettiva;
        /// <summary>
        /// Reparti here is a string, distinct from the Reparti object held in reparto.
        /// </summary>
        private string reparti;
        private Reparti reparto;
        private string descrizionesr;
        private string descrizionereparto;

        #endregion
        #region Overrides
        #endregion
        #region Metodi
        #endregion
        #region Properties

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        public int IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        /// <summary>
        /// The same CifreIntere(5) and CifreDecimali(2) attributes mark all five prices; the
        /// setters themselves neither round nor reject values.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Prezzo
        {
            get { return prezzo; }
            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Prezzo1
        {
            get { return prezzo1; }
            set
            {
                prezzo1 = value;
                OnPropertyChanged("Prezzo1");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Prezzo2
        {
            get { return prezzo2; }
            set
            {
                prezzo2 = value;
                OnPropertyChanged("Prezzo2");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Prezzo3
        {
            get { return prezzo3; }
            set
            {
                prezzo3 = value;
                OnPropertyChanged("Prezzo3");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Prezzo4
        {
            get { return prezzo4; }
            set
            {
                prezzo4 = value;
                OnPropertyChanged("Prezzo4");
            }
        }

        public int IdServizio
        {
            get { return idservizio; }
            set
            {
                idservizio = value;
                OnPropertyChanged("IdServizio");
            }
        }

        public StruttureRicettive StrutturaRicettiva
        {
            get { return strutturaricettiva; }
            set
            {
                strutturaricettiva = value;
                OnPropertyChanged("StrutturaRicettiva");
            }
        }

        public string Reparti
        {
            get { return reparti; }
            set
            {
                reparti = value;
                OnPropertyChanged("Reparti");
            }
        }

        public Reparti Reparto
        {
            get { return reparto; }
            set
            {
                reparto = value;
                OnPropertyChanged("Reparto");
            }
        }

        public string DescrizioneSR
        {
            get { return descrizionesr; }
            set
            {
                descrizionesr = value;
                OnPropertyChanged("DescrizioneSR");
            }
        }

        public string DescrizioneReparto
        {
            get { return descrizionereparto; }
            set
            {
                descrizionereparto = value;
                OnPropertyChanged("DescrizioneReparto");
            }
        }

        #endregion
    }
    /// <summary>
    /// Collection of departments whose ToString lists only the selected ones.
    /// </summary>
    public class ObservableRepartiList : ObservableCollection<Reparti>
    {
        /// <summary>
        /// Appends each selected Descrizione followed by a comma, then trims trailing commas.
        /// Example: with A, B and C where A and C are selected, the result is "A,C"; with none
        /// selected it is an empty string.
        /// </summary>
        public override string ToString()
        {
            StringBuilder sb = new StringBuilder();
            // Walks Items in collection order, so the output follows insertion order.
            foreach (Reparti o in Items)
            {
                if (o.IsSelected)
                {
                    sb.Append(o.Descrizione);
                    sb.Append(',');
                }
            }
            // TrimEnd removes every trailing comma, so a last description that itself ends in
            // commas loses them too.
            return sb.ToString().TrimEnd(',');
        }
    }
}
