/*
 * Channel record of an Id and two strings; each setter stores the value, then passes its property
 * name to the inherited OnPropertyChanged.
 */
using System;
using Libreria;

namespace Prenotazioni.Model
{
    [Serializable]
    public class Canali : ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string tipo;

        /// <summary>
        /// The call runs on every assignment, even when the value is unchanged.
        /// </summary>
        public int Id { get => id; set { id = value; this.OnPropertyChanged("Id"); }}
        public string Descrizione { get => descrizione; set { descrizione = value; this.OnPropertyChanged("Descrizione"); }}
        public string Tipo { get => tipo; set { tipo = value; this.OnPropertyChanged("Tipo"); }}

        public Canali()
        {
        }
    }
}
