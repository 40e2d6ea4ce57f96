/*
 * Holds one row of a code table as bindable properties: a code, a numeric Tipo, a description,
 * three format strings, flags, two related codes and an optional date. Each setter stores the
 * value and raises OnPropertyChanged under the property's own name, with no check or conversion.
 * The class computes nothing and refers to no other model. Any use of its values happens outside
 * this file.
 */
using Libreria;
using System;

namespace Deleghe.Model
{
    public class Tabf24 : ZENRELORModel
    {
        /// <summary>
        /// Codice is a free string with no length rule declared, unlike the code fields of the
        /// delegation models.
        /// </summary>
        private string codice;
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// Tipo is an int here, while the Tipo of the delegation line models is a string. Comparing
        /// the two needs an explicit conversion.
        /// </summary>
        private int tipo;
        public int Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// The three format fields are stored as plain strings. This class neither parses them nor
        /// applies them to any value.
        /// </summary>
        private string formatomatricola;
        public string FormatoMatricola
        {
            get { return formatomatricola; }
            set
            {
                formatomatricola = value;
                OnPropertyChanged("FormatoMatricola");
            }
        }

        private string formatoinizio;
        public string FormatoInizio
        {
            get { return formatoinizio; }
            set
            {
                formatoinizio = value;
                OnPropertyChanged("FormatoInizio");
            }
        }

        private string formatofine;
        public string FormatoFine
        {
            get { return formatofine; }
            set
            {
                formatofine = value;
                OnPropertyChanged("FormatoFine");
            }
        }

        /// <summary>
        /// Every sw flag is a nullable bool, so a row can leave a flag unset (null) as distinct
        /// from false. Callers must choose how null is read.
        /// </summary>
        private bool? swmeseriferimento;
        public bool? swMeseRiferimento
        {
            get { return swmeseriferimento; }
            set
            {
                swmeseriferimento = value;
                OnPropertyChanged("swMeseRiferimento");
            }
        }

        private bool? swrateizzabile;
        public bool? swRateizzabile
        {
            get { return swrateizzabile; }
            set
            {
                swrateizzabile = value;
                OnPropertyChanged("swRateizzabile");
            }
        }

        private bool? swcompensabile;
        public bool? swCompensabile
        {
            get { return swcompensabile; }
            set
            {
                swcompensabile = value;
                OnPropertyChanged("swCompensabile");
            }
        }

        private bool? swcompensazioneinterna;
        public bool? swCompensazioneInterna
        {
            get { return swcompensazioneinterna; }
            set
            {
                swcompensazioneinterna = value;
                OnPropertyChanged("swCompensazioneInterna");
            }
        }

        private bool? swcodiceufficio;
        public bool? swCodiceUfficio
        {
            get { return swcodiceufficio; }
            set
            {
                swcodiceufficio = value;
                OnPropertyChanged("swCodiceUfficio");
            }
        }

        private bool? swcodiceatto;
        public bool? swCodiceAtto
        {
            get { return swcodiceatto; }
            set
            {
                swcodiceatto = value;
                OnPropertyChanged("swCodiceAtto");
            }
        }

        /// <summary>
        /// CodiceSanzione and CodiceInteressi are held as strings with no link enforced to another
        /// Tabf24 row.
        /// </summary>
        private string codicesanzione;
        public string CodiceSanzione
        {
            get { return codicesanzione; }
            set
            {
                codicesanzione = value;
                OnPropertyChanged("CodiceSanzione");
            }
        }

        private string codiceinteressi;
        public string CodiceInteressi
        {
            get { return codiceinteressi; }
            set
            {
                codiceinteressi = value;
                OnPropertyChanged("CodiceInteressi");
            }
        }

        /// <summary>
        /// Nullable, so a row with no DataSospensione keeps null rather than a default date.
        /// </summary>
        private DateTime? datasospensione;
        public DateTime? DataSospensione
        {
            get { return datasospensione; }
            set
            {
                datasospensione = value;
                OnPropertyChanged("DataSospensione");
            }
        }
    }
}
