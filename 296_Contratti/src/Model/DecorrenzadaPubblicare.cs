/*
 * Bindable pair of a Decorrenza date and a Selezionata flag, both raising OnPropertyChanged so
 * bound views see each change.
 */
using Libreria;
using System;

namespace Contratti.Model
{
    public class DecorrenzadaPubblicare : Libreria.ZENRELORModel
    {
        private bool selezionata;
        private DateTime decorrenza;

        public bool Selezionata { get { return selezionata; } set { selezionata = value; OnPropertyChanged("Selezionata"); } }
        public DateTime Decorrenza { get { return decorrenza; } set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }

    }
}
