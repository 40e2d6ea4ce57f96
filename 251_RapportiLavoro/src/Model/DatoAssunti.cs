/*
 * Bindable row of string and date values whose setters store the value and then raise
 * OnPropertyChanged with the property's name, with no validation or formatting. DataAssunzione is
 * the only non-nullable date and defaults to DateTime.MinValue when never assigned.
 * DataLicenziamento, DataTerminePrevista and DataProroga use null for no date.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class DatoAssunti : ZENRELORModel
    {
        private int progressivoassunzione;

        public int ProgressivoAssunzione
        {
            get { return progressivoassunzione; }
            set
            {
                progressivoassunzione = value;
                // The string passed to OnPropertyChanged must match the property name exactly; a
                // mismatch leaves bindings to ProgressivoAssunzione stale without any compile
                // error.
                OnPropertyChanged("ProgressivoAssunzione");
            }
        }

        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        private string qualifica;

        public string Qualifica
        {
            get { return qualifica; }
            set
            {
                qualifica = value;
                OnPropertyChanged("Qualifica");
            }
        }

        private string livello;

        /// <summary>
        /// Livello and Qualifica are held as text, so this row does not carry the IdLivello and
        /// IdQualifica values that AppoggioRapportilavorovarianti uses.
        /// </summary>
        public string Livello
        {
            get { return livello; }
            set
            {
                livello = value;
                OnPropertyChanged("Livello");
            }
        }

        private string mansioni;

        public string Mansioni
        {
            get { return mansioni; }
            set
            {
                mansioni = value;
                OnPropertyChanged("Mansioni");
            }
        }

        private DateTime dataassunzione;

        public DateTime DataAssunzione
        {
            get { return dataassunzione; }
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }

        private DateTime? datalicenziamento;

        public DateTime? DataLicenziamento
        {
            get { return datalicenziamento; }
            set
            {
                datalicenziamento = value;
                OnPropertyChanged("DataLicenziamento");
            }
        }

        private DateTime? datatermineprevista;

        public DateTime? DataTerminePrevista
        {
            get { return datatermineprevista; }
            set
            {
                datatermineprevista = value;
                OnPropertyChanged("DataTerminePrevista");
            }
        }

        private DateTime? dataproroga;

        /// <summary>
        /// This row keeps only one DataProroga, whereas AppoggioRapportilavoro has five DataProroga
        /// slots.
        /// </summary>
        public DateTime? DataProroga
        {
            get { return dataproroga; }
            set
            {
                dataproroga = value;
                OnPropertyChanged("DataProroga");
            }
        }

        private string sesso;

        /// <summary>
        /// Sesso is a free string, and no allowed values are enforced.
        /// </summary>
        public string Sesso
        {
            get { return sesso; }
            set
            {
                sesso = value;
                OnPropertyChanged("Sesso");
            }
        }

    }
}
