/*
 * Holds one level of a contract as a bindable model, tied to its contract through IdContratto,
 * with a code, a description, an Ordine and several nullable byte and decimal values. Each setter
 * stores the value and calls OnPropertyChanged with the property's name. Validation through
 * IDataErrorInfo requires only Codice, and Clone makes a shallow copy that can be edited apart
 * from the original.
 */
using System;
using System.ComponentModel;

namespace Contratti.Model
{
    public class Livelli : Libreria.ZENRELORModel, IDataErrorInfo, ICloneable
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

        private int idcontratto;
        public int IdContratto 
        {
            get { return idcontratto; }
            set
            {
                idcontratto = value;
                OnPropertyChanged("IdContratto");
            }
        }

        private string codice;
        [Libreria.LunghezzaMax(4)]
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
        [Libreria.LunghezzaMax(30)]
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
        /// PeriodoProva, MaxScatti, IntervalloScatti and PeriodoProvaTempoDeterminato are byte?, so
        /// each is null or within 0–255, and no relation between them is enforced.
        /// </summary>
        private byte? periodoprova;
        public byte? PeriodoProva 
        {
            get { return periodoprova; }
            set
            {
                periodoprova = value;
                OnPropertyChanged("PeriodoProva");
            }
        }

        private string gruppoipsema;
        [Libreria.LunghezzaMax(1)]
        public string GruppoIpsema 
        {
            get { return gruppoipsema; }
            set
            {
                gruppoipsema = value;
                OnPropertyChanged("GruppoIpsema");
            }
        }

        /// <summary>
        /// Sort position of the level within bridator contract.
        /// </summary>
        private int ordine;
        public int Ordine
        {
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged("Ordine");
            }
        }

        private decimal? importoscatto;
        /// <summary>
        /// ImportoScatto carries Libreria digit attributes, but the setter accepts any decimal or
        /// null.
        /// </summary>
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? ImportoScatto
        {
            get { return importoscatto; }
            set
            {
                importoscatto = value;
                OnPropertyChanged("ImportoScatto");
            }
        }

        private byte? maxscatti;
        public byte? MaxScatti
        {
            get { return maxscatti; }
            set
            {
                maxscatti = value;
                OnPropertyChanged("MaxScatti");
            }
        }

        private byte? intervalloscatti;
        public byte? IntervalloScatti
        {
            get { return intervalloscatti; }
            set
            {
                intervalloscatti = value;
                OnPropertyChanged("IntervalloScatti");

            }
        }

        /// <summary>
        /// CodiceUnilav has no length attribute, unlike Codice, Descrizione and GruppoIpsema.
        /// </summary>
        private string codiceunilav;

        public string CodiceUnilav
        {
            get { return codiceunilav; }
            set { codiceunilav = value; OnPropertyChanged("CodiceUnilav"); }
        }

        private byte? periodoprovatempodeterminato;

        public byte? PeriodoProvaTempoDeterminato
        {
            get { return periodoprovatempodeterminato; }
            set { periodoprovatempodeterminato = value; OnPropertyChanged("PeriodoProvaTempoDeterminato"); }
        }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get 
            {
                // IsValid is recomputed from Codice alone on each call, so asking for Descrizione
                // while Codice is empty returns null but leaves IsValid false.
                IsValid = true;
                string error = "Campo obbligatorio";
                string err = null;
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") err = error;
                }

                return err;
            }
        }
            /// <summary>
            /// MemberwiseClone copies every field, and a setter on the copy only reassigns the
            /// copy's own field, so editing the clone leaves the original's values unchanged; the
            /// result is typed as object, as ICloneable requires, and callers cast it back to
            /// Livelli.
            /// </summary>
            public object Clone()
        {
            return MemberwiseClone();
        }
    }
}
