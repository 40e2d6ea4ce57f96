/*
 * Holds one element record as a bindable model: an id, a code, a description, the one-character
 * Tipo and TipoCalcolo, several sw flags and a nullable IndiceCalcolo. Each setter stores the
 * value and calls OnPropertyChanged with the property's name. Its IDataErrorInfo indexer reports
 * no error for any column and marks the instance valid on every query.
 */
using System;

namespace Contratti.Model
{
    public class ElementiRetributivi : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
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

        private string codice;
        /// <summary>
        /// Codice carries LunghezzaMax(10) and ToUpper(true), but the setter stores the string
        /// exactly as given, with no change of case or length.
        /// </summary>
        [Libreria.LunghezzaMax(10)]
        [Libreria.ToUpper(true)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private string descrizione;
        [Libreria.LunghezzaMax(20)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private string tipo;
        [Libreria.LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        private string tipocalcolo;
        [Libreria.LunghezzaMax(1)]
        public string TipoCalcolo
        {
            get { return tipocalcolo; }
            set
            {
                tipocalcolo = value;
                OnPropertyChanged("TipoCalcolo");
            }
        }

        private bool swesclusioneriprpt;

        public bool swEsclusioneRiprPT
        {
            get { return swesclusioneriprpt; }
            set { swesclusioneriprpt = value; OnPropertyChanged("swEsclusioneRiprPT"); }
        }

        private bool swprovinciale;

        public bool swProvinciale
        {
            get { return swprovinciale; }
            set { swprovinciale = value; OnPropertyChanged("swProvinciale"); }
        }

        /// <summary>
        /// The name passed to OnPropertyChanged matches the property name letter for letter, and a
        /// binding has to use that same spelling.
        /// </summary>
        private bool sweslusioneretribuzione;

        public bool swEslusioneRetribuzione
        {
            get { return sweslusioneretribuzione; }
            set { sweslusioneretribuzione = value; OnPropertyChanged("swEslusioneRetribuzione"); }
        }

        private short? indicecalcolo;

        public short? IndiceCalcolo
        {
            get { return indicecalcolo; }
            set { indicecalcolo = value; OnPropertyChanged("IndiceCalcolo"); }
        }

        /// <summary>
        /// swAziendale is bool? while the other sw flags here are plain bool, so it is the only
        /// flag that can be null.
        /// </summary>
        private bool? swaziendale;

        public bool? swAziendale
        {
            get { return swaziendale; }
            set { swaziendale = value; OnPropertyChanged("swAziendale"); }
        }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Every query sets IsValid to true and returns null, so no column ever shows an
                // error and any earlier invalid state is overwritten.
                IsValid = true;
                string error = null;

                return error;
            }
        }
    }
}
