/*
 * Model for one package row: the ids of the package, service and reparto, a day, an optional
 * duration, periodicity and value, a quantity, two code strings, and the linked Servizi and
 * Reparti objects. Setters store the value and call OnPropertyChanged. The IDataErrorInfo
 * validation treats zero ids, a zero day, a zero quantity and empty codes as missing.
 */
namespace Servizi.Model
{
    public class Pacchettiaddebiti : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id");  }
        }
        /// <summary>
        /// IdPacchetti is not among the required fields, so a row not yet tied to a package still
        /// validates.
        /// </summary>
        private int idpacchetti;
        public int IdPacchetti
        {
            get { return idpacchetti; }
            set { idpacchetti = value; OnPropertyChanged("IdPacchetti"); }
        }
        private int idservizio;
        public int IdServizio
        {
            get { return idservizio; }
            set { idservizio = value; OnPropertyChanged("IdServizio"); }
        }
        private int idreparto;
        public int IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged("IdReparto"); }
        }
        private int giorno;
        public int Giorno
        {
            get { return giorno; }
            set { giorno = value; OnPropertyChanged("Giorno"); }
        }
        /// <summary>
        /// Durata and Periodicita are nullable and are never checked by the validator, so null is
        /// accepted.
        /// </summary>
        private int? durata;
        public int? Durata
        {
            get { return durata; }
            set { durata = value; OnPropertyChanged("Durata"); }
        }
        private int? periodicita;
        public int? Periodicita
        {
            get { return periodicita; }
            set { periodicita = value; OnPropertyChanged("Periodicita"); }
        }
        /// <summary>
        /// Quantita is a plain decimal, so 0 is both its default and the value the validator
        /// rejects; 0.5 passes.
        /// </summary>
        private decimal quantita;
        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(2)]
        public decimal Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita");  }
        }

        private string tipoaddebito;
        [Libreria.LunghezzaMax(1)]
        public string TipoAddebito
        {
            get { return tipoaddebito; }
            set { tipoaddebito = value; OnPropertyChanged("TipoAddebito");  }
        }

        private string addebito;
        [Libreria.LunghezzaMax(1)]
        public string Addebito
        {
            get { return addebito; }
            set { addebito = value; OnPropertyChanged("Addebito"); }
        }

        /// <summary>
        /// Valore may stay null, because the validator does not look at it.
        /// </summary>
        private decimal? valore;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }


        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // All six checks run on every lookup, so IsValid ends false if any field is
                // missing, but only the requested column gets the message. With IdServizio 0 and
                // Giorno 3, asking for "Giorno" returns null while IsValid is false.
                IsValid = true;
                string Msg = "Campo obbligatorio";
                string rit = null;

                if (IdServizio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizio") rit = Msg;
                }
                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto") rit = Msg;
                }
                if (Giorno == 0)
                {
                    IsValid = false;
                    if (columnName == "Giorno") rit = Msg;
                }
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita") rit = Msg;
                }
                // IsNullOrEmpty counts a single space as filled.
                if (string.IsNullOrEmpty(TipoAddebito))
                {
                    IsValid = false;
                    if (columnName == "TipoAddebito") rit = Msg;
                }
                if (string.IsNullOrEmpty(Addebito))
                {
                    IsValid = false;
                    if (columnName == "Addebito") rit = Msg;
                }

                return rit;
            }
        }

        #endregion
        



        /// <summary>
        /// Servizio and Reparto are object references kept apart from IdServizio and IdReparto.
        /// Setting one does not update the other, and the validator checks only the ids.
        /// </summary>
        private Servizi servizio;
        public Servizi Servizio
        {
            get { return servizio; }
            set { servizio = value; OnPropertyChanged("Servizio"); }
        }


        private Reparti reparto;
        public Reparti Reparto
        {
            get { return reparto; }
            set { reparto = value; OnPropertyChanged("Reparto");  }
        }
        



    }
}
