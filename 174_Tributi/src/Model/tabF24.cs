/*
 * Holds one row of the tax-code table as change-notifying properties. Each setter stores its
 * private field and then calls OnPropertyChanged with the property's name as a literal string. No
 * property derives from another and none is validated here. Every rule about which fields a
 * payment needs is carried only as data, in the nullable switches and the format strings, for
 * other code to apply.
 */
using System;

namespace Tributi.Model
{
    /// <summary>
    /// One row of the tax-code table: the code, bridator description and the switches that say which
    /// fields a payment with this code needs or allows.
    /// </summary>
    public class Tabf24 : Libreria.ZENRELORModel
    {
        #region PROPRIETY
        private string codice;

        /// <summary>
        /// Tipo is an int here, while Tributi.Tipo is a string of up to two characters, so code
        /// comparing the two has to convert one side.
        /// </summary>
        private int tipo;

        private string descrizione;

        /// <summary>
        /// The three format strings are stored as given; nothing in this class parses or checks
        /// them.
        /// </summary>
        private string formatomatricola;

        private string formatoinizio;

        private string formatofine;

        /// <summary>
        /// The switches are bool? so a row can leave them unset. Null is a third state distinct
        /// from false, and readers must choose how to treat it, for example with
        /// GetValueOrDefault().
        /// </summary>
        private bool? swmeseriferimento;

        private bool? swrateizzabile;

        private bool? swcompensabile;

        private bool? swcompensazioneinterna;

        private bool? swcodiceufficio;

        private bool? swcodiceatto;

        /// <summary>
        /// CodiceSanzione and CodiceInteressi are plain strings with no length attribute, unlike
        /// the code fields of Tributi.
        /// </summary>
        private string codicesanzione;

        private string codiceinteressi;

        /// <summary>
        /// Null means no DataSospensione is set; an assigned value keeps both its date and its time
        /// part.
        /// </summary>
        private DateTime? datasospensione;

        public string Codice
        {
            get => codice;

            // The name passed to OnPropertyChanged is a literal. Renaming a property without
            // updating its string leaves bound views listening for a name that is never raised.
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public int Tipo
        {
            get => tipo;

            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        public string Descrizione
        {
            get => descrizione;

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string FormatoMatricola
        {
            get => formatomatricola;

            set
            {
                formatomatricola = value;
                OnPropertyChanged("FormatoMatricola");
            }
        }

        public string FormatoInizio
        {
            get => formatoinizio;

            set
            {
                formatoinizio = value;
                OnPropertyChanged("FormatoInizio");
            }
        }

        public string FormatoFine
        {
            get => formatofine;

            set
            {
                formatofine = value;
                OnPropertyChanged("FormatoFine");
            }
        }

        public bool? swMeseRiferimento
        {
            get => swmeseriferimento;

            set
            {
                swmeseriferimento = value;
                OnPropertyChanged("swMeseRiferimento");
            }
        }

        public bool? swRateizzabile
        {
            get => swrateizzabile;

            set
            {
                swrateizzabile = value;
                OnPropertyChanged("swRateizzabile");
            }
        }

        public bool? swCompensabile
        {
            get => swcompensabile;

            set
            {
                swcompensabile = value;
                OnPropertyChanged("swCompensabile");
            }
        }

        public bool? swCompensazioneInterna
        {
            get => swcompensazioneinterna;

            set
            {
                swcompensazioneinterna = value;
                OnPropertyChanged("swCompensazioneInterna");
            }
        }

        public bool? swCodiceUfficio
        {
            get => swcodiceufficio;

            set
            {
                swcodiceufficio = value;
                OnPropertyChanged("swCodiceUfficio");
            }
        }

        public bool? swCodiceAtto
        {
            get => swcodiceatto;

            set
            {
                swcodiceatto = value;
                OnPropertyChanged("swCodiceAtto");
            }
        }

        public string CodiceSanzione
        {
            get => codicesanzione;

            set
            {
                codicesanzione = value;
                OnPropertyChanged("CodiceSanzione");
            }
        }

        public string CodiceInteressi
        {
            get => codiceinteressi;

            set
            {
                codiceinteressi = value;
                OnPropertyChanged("CodiceInteressi");
            }
        }

        public DateTime? DataSospensione
        {
            get => datasospensione;

            set
            {
                datasospensione = value;
                OnPropertyChanged("DataSospensione");
            }
        }
        #endregion
    }
}
