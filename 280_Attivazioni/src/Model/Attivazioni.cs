/*
 * Holds one record keyed by Id and NumeroAttivazione, with a serial, a date, a quantity and the
 * IdClienteInterno it refers to. Only Seriale, DataEffettuazione and Quantita store their value
 * and then call OnPropertyChanged with their own name; every other member changes silently.
 */
using System;
using Libreria;
using Microsoft.EntityFrameworkCore.ValueGeneration;
using Libreria.GestioneTabelle;

namespace Attivazioni.Model
{
    public class Attivazioni : ZENRELORModel
    {
        public int Id { get; set; }
        public int NumeroAttivazione { get; set; }
        public string RagionprineVane { get; set; }
        public int IdClienteInterno { get; set; }
        public Tabelle Tipo { get; set; }

        private string seriale;
        public string Seriale
        {
            get { return seriale; }
            set
            {
                seriale = value;
                OnPropertyChanged("Seriale");
            }
        }
        private DateTime dataeffettuazione;
        public DateTime DataEffettuazione
        {
            get { return dataeffettuazione; }
            set
            {
                dataeffettuazione = value;
                OnPropertyChanged("DataEffettuazione");
            }
        }
        /// <summary>
        /// CodiceAttivazione is a public field, not a property, and so is DateModuli, so neither
        /// has a setter that could raise a notification.
        /// </summary>
        public string CodiceAttivazione;
        private short? quantita;
        public short? Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }
        public string DateModuli;
    }
}
