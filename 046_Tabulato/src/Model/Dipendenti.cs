/*
 * Employee row for display. Only DataLicenziamento calls OnPropertyChanged from ZENRELORModel when
 * it is set; the other three properties are plain auto-properties.
 */
using System;
using Libreria;

namespace Tabulato.Model
{
    public class Dipendenti : ZENRELORModel
    {
        public string Nome { get; set; }
        public int Progressivo { get; set; }
        public DateTime DataAssunzione { get; set; }

        private DateTime? datalicenziamento;
        public DateTime? DataLicenziamento
        {
            get { return datalicenziamento; }
            set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); }
        }

    }
}
