/*
 * Holds one department as bindable properties. Each setter stores the value in its backing field
 * and then raises a change notification through the inherited OnPropertyChanged, named by a string
 * literal, so WPF bindings refresh.
 */
using Libreria;

namespace AddebitoRapido.Model
{
    public class Reparti : ZENRELORModel
    {

        private int id;

        /// <summary>
        /// The view model compares this Id with Servizireparti.IdReparto to find a service's
        /// department rows and prices, so it must use the same key as those rows.
        /// </summary>
        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                // The literal must equal the property name; a mismatch leaves bound controls
                // showing the old value without any error.
                OnPropertyChanged("Id");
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
        private byte tipoproduzione;

        public byte TipoProduzione
        {
            get { return tipoproduzione; }
            set 
            { 
                tipoproduzione = value;
                OnPropertyChanged("TipoProduzione");
            }
        }
        private int? deposito;

        public int? Deposito
        {
            get { return deposito; }
            set 
            { 
                deposito = value;
                OnPropertyChanged("Deposito");
            }
        }
        private int? sottoconto;

        public int? Sottoconto
        {
            get { return sottoconto; }
            set 
            { 
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }
        private byte? colonnapaytv;

        public byte? ColonnaPayTV
        {
            get { return colonnapaytv; }
            set 
            { 
                colonnapaytv = value;
                OnPropertyChanged("ColonnaPayTV");
            }
        }
        private byte? sezionale;

        public byte? Sezionale
        {
            get { return sezionale; }
            set 
            { 
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }
    }
}
