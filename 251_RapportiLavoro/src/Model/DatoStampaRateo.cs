/*
 * Bindable print row with three strings and three decimal amounts; each setter stores the value
 * and raises OnPropertyChanged with the property's name.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class DatoStampaRateo : ZENRELORModel
    {
        private string dipendente;

        /// <summary>
        /// Setting Dipendente to null is accepted and still raises the notification.
        /// </summary>
        public string Dipendente
        {
            get { return dipendente; }
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private string pratica;

        public string Pratica
        {
            get { return pratica; }
            set
            {
                pratica = value;
                OnPropertyChanged("Pratica");
            }
        }

        private decimal importoprestito;

        /// <summary>
        /// The three amounts are non-nullable decimals and start at 0 until assigned.
        /// </summary>
        public decimal ImportoPrestito
        {
            get { return importoprestito; }
            set
            {
                importoprestito = value;
                OnPropertyChanged("ImportoPrestito");
            }
        }

        private decimal importoerogato;

        public decimal ImportoErogato
        {
            get { return importoerogato; }
            set
            {
                importoerogato = value;
                OnPropertyChanged("ImportoErogato");
            }
        }

        /// <summary>
        /// ImportoResiduo is stored, not derived: nothing here keeps it equal to ImportoPrestito
        /// minus ImportoErogato. With 1000 lent and 400 paid out, the caller must set 600 itself.
        /// </summary>
        private decimal importoresiduo;

        public decimal ImportoResiduo
        {
            get { return importoresiduo; }
            set
            {
                importoresiduo = value;
                OnPropertyChanged("ImportoResiduo");
            }
        }

    }
}
