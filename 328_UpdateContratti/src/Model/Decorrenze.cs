/*
 * Holds one selectable entry that pairs a date with an element's name and integer id. Every setter
 * stores the new value and then raises the inherited change notification with the property's name,
 * even when the value is unchanged.
 */
namespace UpdateContratti.Model
{
    using System;
    using Libreria;

    public class Decorrenze : ZENRELORModel
    {
        /// <summary>
        /// Indica se lo stesso è stato Selezionato o meno
        /// </summary>
        private bool selezionata;

        public bool Selezionata
        {
            get { return selezionata; }
            set
            {
                // The field is written before the notification so that listeners reading
                // Selezionata during the event see the new value.
                selezionata = value;
                OnPropertyChanged(nameof(Selezionata));
            }
        }

        /// <summary>
        /// Indica la decorrenza
        /// </summary>
        private DateTime decorrenza;

        public DateTime Decorrenza
        {
            get { return decorrenza; }
            set
            {
                decorrenza = value;
                OnPropertyChanged(nameof(Decorrenza));
            }
        }

        /// <summary>
        /// Left null until assigned.
        /// </summary>
        private string elemento;

        public string Elemento
        {
            get { return elemento; }
            set
            {
                elemento = value;
                OnPropertyChanged(nameof(Elemento));
            }
        }

        private int idelemento;

        public int IdElemento
        {
            get { return idelemento; }
            set
            {
                idelemento = value;
                OnPropertyChanged(nameof(IdElemento));
            }
        }
    }
}
