/*
 * Holds one CAAF record for binding: an Id, a linked registry record (Anagrafica) and an optional
 * register number, each setter raising a change notification. Through IDataErrorInfo it flags the
 * registry link as required and sets the inherited IsValid flag that the view model reads to
 * enable saving.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.ComponentModel;

namespace Caaf.Model
{
    public class Caaf : ZENRELORModel, IDataErrorInfo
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

        private GestioneAnagrafica.Model.Anagrafica anagrafica;
        public GestioneAnagrafica.Model.Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }

        /// <summary>
        /// Nullable, so a record may have no register number.
        /// </summary>
        private Nullable<int> numeroalbo;
        public Nullable<int> NumeroAlbo
        {
            get { return numeroalbo; }
            set
            {
                numeroalbo = value;
                OnPropertyChanged("NumeroAlbo");
            }
        }

        #region IDataErrorInfo Members
        /// <summary>
        /// Always null, so there is no object-level message; messages come only from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on each lookup, so the last column queried decides bridator value.
                IsValid = true;

                string errore = "Campo obbligatorio";

                string risultato = null;
                // While Anagrafica is null, IsValid turns false for any column asked, but the
                // message is returned only for "IdAnagrafica"; asking "NumeroAlbo" returns null
                // yet still clears IsValid.
                if (Anagrafica == null)
                {
                    IsValid = false;
                    if (columnName == "IdAnagrafica") risultato = errore;
                }
                return risultato;

            }
        }


        #endregion

    }
}
