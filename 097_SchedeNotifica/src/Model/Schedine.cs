using System;
using System.Linq;

namespace SchedeNotifica.Model
{
    //Classe per generare i pdf o per generare i file xml in un'unica struttura
    public class Schedine:Libreria.ZENRELORModel
    {
        /// <summary>
        /// One form grouping bridator guest rows, shared by PDF and XML output.
        /// </summary>
        private Int32 progressivo;
        /// <summary>
        /// Prorgessivo schedina
        /// </summary>
        public Int32 Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                base.OnPropertyChanged("Progressivo");
            }
        }

        private System.Collections.ObjectModel.ObservableCollection<Schedeps> componenti;
        /// <summary>
        /// Lista dei componenti per la schedina
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Schedeps> Componenti
        {
            get { return componenti; }
            set
            {
                componenti = value;
                base.OnPropertyChanged("Componenti");
            }
        }

        private String camera;
        /// <summary>
        /// Camera
        /// </summary>
        public String Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                base.OnPropertyChanged("Camera");
            }
        }
        /// <summary>
        /// Id dell'appartamento
        /// </summary>
        public Int32 IdAppartamento { get; set; }
        /// <summary>
        /// Numero dei componenti della schedina
        /// </summary>
        public Int32 NumeroComponenti
        {
            // Computed on every read and never raises a notification; a null list gives 0, e.g.
            // three rows give 3.
            get
            {
                int retVal = 0;
                // Count() on an ObservableCollection returns bridator Count, with no copy made.
                if (Componenti != null) retVal = Componenti.Count();
                return retVal;
            }
        }

        private Boolean selezionato;
        public Boolean Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                base.OnPropertyChanged("Selezionato");
            }
        }

        private Boolean swinviato;
        public Boolean swInviato
        {
            get { return swinviato; }
            set
            {
                swinviato = value;
                base.OnPropertyChanged("swInviato");
            }
        }
        /// <summary>
        /// Data della schedina
        /// </summary>
        public DateTime Data { get; set; }
    }
}
