/*
 * Represents an activity sector: a code, a description, three nullable flags, and three child
 * collections. One collection holds Settoriattivitaconti rows, and the other two hold
 * Raccorditassonomia rows kept apart as ListaCEE and ListaNI. Each setter raises OnPropertyChanged
 * for its own property. The indexer requires Codice and Descrizione and refreshes IsValid on every
 * read.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace SettoriAttivita.Model
{
    /// <summary>
    /// Activity sector, with bridator account settings and bridator two lists of taxonomy links.
    /// </summary>
    public class Settoriattivita : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Declared short, matching Raccorditassonomia.IdSettoreAttivita and
        /// Settoriattivitaconti.IdSettore.
        /// </summary>
        private short id;
        private string codice;
        private string descrizione;
        /// <summary>
        /// The nullable flags allow a third, unset state (null) besides true and false.
        /// </summary>
        private bool? swpredefinito;
        private bool? swsettoregruppi;
        private bool? swregimespeciale;
        private ObservableCollection<Settoriattivitaconti> listaconti;
        private ObservableCollection<Raccorditassonomia> listacee;
        private ObservableCollection<Raccorditassonomia> listani;

        public short Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        public bool? swPredefinito
        {
            get { return swpredefinito; }
            set
            {
                swpredefinito = value;
                OnPropertyChanged(nameof(swPredefinito));
            }
        }

        public bool? swSettoreGruppi
        {
            get { return swsettoregruppi; }
            set
            {
                swsettoregruppi = value;
                OnPropertyChanged(nameof(swSettoreGruppi));
            }
        }

        public bool? swRegimeSpeciale
        {
            get { return swregimespeciale; }
            set
            {
                swregimespeciale = value;
                OnPropertyChanged(nameof(swRegimeSpeciale));
            }
        }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // Both rules run on every call, so IsValid is false whenever Codice or Descrizione
                // is null or empty, whichever column is asked. The message goes only to the
                // matching column.
                IsValid = true;
                var error = "Campo obbligatorio";
                string result = null;

                if (String.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == nameof(Codice)) result = error; }
                if (String.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == nameof(Descrizione)) result = error; }
                return result;

            }
        }

        /// <summary>
        /// None of the three collections is created here, so each is null until assigned. Only
        /// replacing a whole collection raises a change on this object; adding or removing items
        /// raises the collection's own events instead.
        /// </summary>
        public ObservableCollection<Settoriattivitaconti> ListaConti
        {
            get { return listaconti; }
            set
            {
                listaconti = value;
                OnPropertyChanged(nameof(ListaConti));
            }
        }

        /// <summary>
        /// ListaCEE and ListaNI share the Raccorditassonomia type. Which rows belong in which list
        /// is decided by whoever fills them, not by this class.
        /// </summary>
        public ObservableCollection<Raccorditassonomia> ListaCEE
        {
            get { return listacee; }
            set
            {
                listacee = value;
                OnPropertyChanged(nameof(ListaCEE));
            }
        }

        public ObservableCollection<Raccorditassonomia> ListaNI
        {
            get { return listani; }
            set
            {
                listani = value;
                OnPropertyChanged(nameof(ListaNI));
            }
        }
    }
}
