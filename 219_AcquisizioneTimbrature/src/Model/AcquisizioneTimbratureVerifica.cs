/*
 * Filter state for the check view, holding a company, an employee and a date range. Setting
 * DallaData, AllaData or Dipendente raises PropertyChanged and then CaricaLista, so a listener can
 * reload its list after each edit. Setting Azienda raises neither event.
 */
using System;

namespace AcquisizioneTimbrature.Model
{
    public class AcquisizioneTimbratureVerifica: System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Raised with a null sender and null arguments, so subscribers must not read either.
        /// Setting both dates in turn raises it twice.
        /// </summary>
        public event EventHandler? CaricaLista;

        /// <summary>
        /// An auto-property with no notification, so changing the company alone neither triggers
        /// CaricaLista nor refreshes bindings.
        /// </summary>
        public Aziende Azienda { get; set; }
        private DateTime dalladata;
        public DateTime DallaData { 
            get 
            { 
                return dalladata; 
            }
            set 
            { 
                dalladata = value;
                OnPropertyChanged("DallaData");
            }
        }
        private DateTime alladata;
        public DateTime AllaData
        {
            get
            {
                return alladata;
            }
            set
            {
                alladata = value;
                OnPropertyChanged("AllaData");
            }
        }
        private Dipendenti dipendente;
        public Dipendenti Dipendente
        {
            get
            {
                return dipendente;
            }
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }
        /// <summary>
        /// The empty starting handler keeps the event non-null even before any view subscribes.
        /// </summary>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged = new((e, o) =>
        {
           
        });
        /// <summary>
        /// Runs on every set, even when the new value equals the old one. Binding listeners hear of
        /// the change before CaricaLista runs.
        /// </summary>
        public void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            CaricaLista?.Invoke(null,null);
        }
    }
}
