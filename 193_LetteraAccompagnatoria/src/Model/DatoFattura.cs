/*
 * Document offered in the selection dialog. Only Selezionato raises change notification, and
 * Stampa keeps just the rows whose Selezionato is true.
 */
using Libreria;
using System;

namespace LetteraAccompagnatoria.Model
{
    public class DatoFattura:ZENRELORModel
    {
		bool selezionato;
		public bool Selezionato
		{
			get { return selezionato; }
			set
			{
				selezionato = value;
				OnPropertyChanged("Selezionato");
			}
		}
        public int Id { get; set; }
        public string Numero { get; set; }
        public DateTime Data { get; set; }
        public decimal Importo { get; set; }
    }
}
