using Libreria;
using System;
using System.Collections.ObjectModel;

namespace ChiusuraGiornaliera.Model
{
    /// <summary>
    /// Service with bridator rate history. ListaQuote is created in the constructor, so it is never null
    /// after construction.
    /// </summary>
    public class Servizi : ZENRELORModel
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Property setters do not raise OnPropertyChanged. Only additions and removals in
        /// ListaQuote notify the UI.
        /// </summary>
        public ObservableCollection<QuoteServizi> ListaQuote { get; set; }
        public Servizi()
        {
            ListaQuote = new ObservableCollection<QuoteServizi>();
        }
    }
    public class QuoteServizi : ZENRELORModel
    {
        public int Id { get; set; }
        /// <summary>
        /// Date from which this rate applies. The rate in force on a given date comes from the
        /// entry with the latest DataDecorrenza on or before it.
        /// </summary>
        public DateTime DataDecorrenza { get; set; }
        public decimal QuotaReparto01 { get; set; }
    }
}
