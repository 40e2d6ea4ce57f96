/*
 * Represents one employment relationship, with a selectable flag used for list binding.
 */
using System;
using Libreria;

namespace Irap.Model
{
    public class Rapporti : ZENRELORModel
    {
        public int Id { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public DateTime DataAssunzione { get; set; }
        public DateTime? DataLicenziamento { get; set; }
        /// <summary>
        /// Only Selezione raises change notification, so assigning the other properties does not
        /// refresh bound controls. Because it is bool?, it also allows a third, unset state.
        /// </summary>
        public bool? Selezione
        {
            get { return selezione; }
            set
            {
                selezione = value;
                OnPropertyChanged("Selezione");
            }
        }
        public string Stato { get; set; }
        public string TipoStagionali { get; set; }
        private bool? selezione;
    }
}
