/*
 * Holds a recipient's registry data: two ids, tax code, name, birth data, DataIscrizioneFondo and
 * three ComuneFiscale fields. Setters store values as given, with no validation and no equality
 * check.
 */
using System;

namespace DichiarazioniAnnuali.Model
{
    public class Percipiente : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Id and IdAnagrafica are separate ints that default to 0, and nothing here relates one to
        /// the other.
        /// </summary>
        private int id;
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
        /// Stored as given, with no length or check-character test.
        /// </summary>
        private string codicefiscale;
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        /// <summary>
        /// Single name field, since this class has no separate Cognome or Nome.
        /// </summary>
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

        private string comunenascita;
        public string ComuneNascita
        {
            get { return comunenascita; }
            set
            {
                comunenascita = value;
                OnPropertyChanged("ComuneNascita");
            }
        }

        /// <summary>
        /// Declared as System.String, the same type as string elsewhere in the file.
        /// </summary>
        private String sesso;
        public String Sesso
        {
            get { return sesso; }
            set
            {
                sesso = value;
                OnPropertyChanged("Sesso");
            }
        }

        /// <summary>
        /// Non-nullable, so an unset birth date reads as DateTime.MinValue rather than null. Code
        /// that needs an unknown state must compare against that value.
        /// </summary>
        private DateTime datanascita;
        public DateTime DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }

        /// <summary>
        /// Plain text, separate from ComuneNascita and not kept in step with it.
        /// </summary>
        private string provincianascita;
        public string ProvinciaNascita
        {
            get { return provincianascita; }
            set
            {
                provincianascita = value;
                OnPropertyChanged("ProvinciaNascita");
            }
        }

        /// <summary>
        /// Nullable, unlike DataNascita, so an unset value is null.
        /// </summary>
        private DateTime? dataiscrizionefondo;
        public DateTime? DataIscrizioneFondo
        {
            get { return dataiscrizionefondo; }
            set
            {
                dataiscrizionefondo = value;
            }
        }

        /// <summary>
        /// The three ComuneFiscale fields are independent strings: setting one neither shifts nor
        /// fills the others.
        /// </summary>
        private string comunefiscaleannoprecedente;
        public string ComuneFiscaleAnnoPrecedente
        {
            get { return comunefiscaleannoprecedente; }
            set
            {
                comunefiscaleannoprecedente = value;
                OnPropertyChanged("ComuneFiscaleAnnoPrecedente");
            }
        }

        private string comunefiscale;
        public string ComuneFiscale
        {
            get { return comunefiscale; }
            set
            {
                comunefiscale = value;
                OnPropertyChanged("ComuneFiscale");
            }
        }

        private string comunefiscaleannosuccessivo;
        public string ComuneFiscaleAnnoSuccessivo
        {
            get { return comunefiscaleannosuccessivo; }
            set
            {
                comunefiscaleannosuccessivo = value;
                OnPropertyChanged("ComuneFiscaleAnnoSuccessivo");
            }
        }

        private int idanagrafica;
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
    }
}
