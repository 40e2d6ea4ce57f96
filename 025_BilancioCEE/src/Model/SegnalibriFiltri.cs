/*
 * Groups a description with its tables and its Segnalibri entries. Both collections are
 * auto-properties that stay null until assigned.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace BilancioCEE.Model
{
    public class Segnalibrifiltri : ZENRELORModel
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public ObservableCollection<Segnalibrifiltritabelle> SegnalibriFiltriTabelle { get; set; }
        public ObservableCollection<Segnalibri> Segnalibri { get; set; }
    }
}
