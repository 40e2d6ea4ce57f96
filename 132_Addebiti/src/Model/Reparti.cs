/*
 * Holds one department record with description, production type and optional numeric references,
 * and raises change notification on every assignment through the inherited OnPropertyChanged.
 */
using Libreria;

namespace Addebiti.Model
{
    public class Reparti:ZENRELORModel
    {
        int id;
        string descrizione;
        /// <summary>
        /// byte, so values range from 0 to 255; an unassigned record holds 0.
        /// </summary>
        byte tipoproduzione;
        /// <summary>
        /// Optional references: null means not set, which is distinct from 0.
        /// </summary>
        int? deposito;
        int? sottoconto;
        byte? colonnapaytv;
        byte? sezionale;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public byte TipoProduzione
        {
            get
            {
                return tipoproduzione;
            }

            set
            {
                tipoproduzione = value;
                OnPropertyChanged("TipoProduzione");
            }
        }

        public int? Deposito
        {
            get
            {
                return deposito;
            }

            set
            {
                deposito = value;
                OnPropertyChanged("Deposito");
            }
        }

        public int? Sottoconto
        {
            get
            {
                return sottoconto;
            }

            set
            {
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }

        /// <summary>
        /// Nullable bytes: either null or a value from 0 to 255.
        /// </summary>
        public byte? ColonnaPayTV
        {
            get
            {
                return colonnapaytv;
            }

            set
            {
                colonnapaytv = value;
                OnPropertyChanged("ColonnaPayTV");
            }
        }

        public byte? Sezionale
        {
            get
            {
                return sezionale;
            }

            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }
    }
}
