/*
 * Holds a worker's two ids, name, codes and three optional dates, and every setter stores the
 * value and then calls OnPropertyChanged with its own name.
 */
using Libreria;
using System;

namespace Edilizia.Model
{
    /// <summary>
    /// Worker record; each setter raises change notification through ZENRELORModel so bound views
    /// refresh when the value is assigned.
    /// </summary>
    public class Dipendente : ZENRELORModel
    {
        public Dipendente() { }

	    private int id;
        public int Id {
		    get { return id; }
		    set {
			    id = value;
			    OnPropertyChanged("Id");
		    }
	    }

        /// <summary>
        /// IdAnagrafe is separate from Id, nothing links or checks the two, and both stay 0 until
        /// assigned.
        /// </summary>
        private int idanagrafe;
        public int IdAnagrafe {
            get { return idanagrafe; }
            set
            {
                idanagrafe = value;
                OnPropertyChanged("IdAnagrafe");
            }
        }

        private string ragionprinevane;
        public string RagionprineVane {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }


        private string codicefiscale;
        public string CodiceFiscale {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        /// <summary>
        /// CodiceEdile and CodiceFiscale are plain strings with no format check, and an empty
        /// string or null is stored as given.
        /// </summary>
        private string codiceedile;
        public string CodiceEdile {
            get { return codiceedile; }
            set
            {
                codiceedile = value;
                OnPropertyChanged("CodiceEdile");
            }
        }

        /// <summary>
        /// The three dates are nullable, so null means no date was recorded, and a new instance
        /// starts with null in each.
        /// </summary>
        private Nullable<DateTime> datanascita;
        public Nullable<DateTime> DataNascita {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }


        private Nullable<DateTime> dataassunzione;
        public Nullable<DateTime> DataAssunzione {
            get { return dataassunzione; }
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }

        /// <summary>
        /// No order is enforced among the dates, so DataLicenziamento minus DataAssunzione can be a
        /// negative TimeSpan. That subtraction gives null if either date is null.
        /// </summary>
        private Nullable<DateTime> datalicenziamento;
        public Nullable<DateTime> DataLicenziamento {
            get { return datalicenziamento; }
            set
            {
                datalicenziamento = value;
                OnPropertyChanged("DataLicenziamento");
            }
        }
    }
}
