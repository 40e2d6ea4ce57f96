/*
 * Bindable pay value that links a relationship id to an Elementiretributivi object and a decimal
 * amount; the setters raise change notifications, and the amount carries digit-limit attributes.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// One pay element and bridator amount within a single employment relationship (IdRapporto).
    /// </summary>
    public class Valoripaga : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idrapporto;

        public int IdRapporto
        {
            get { return idrapporto; }
            set { idrapporto = value;
                OnPropertyChanged("IdRapporto");
            }
        }

        private Elementiretributivi elemento;

        public Elementiretributivi Elemento
        {
            get { return elemento; }
            set { elemento = value;
                OnPropertyChanged("Elemento");
            }
        }

        private decimal valore;
        /// <summary>
        /// Declares five integer and two decimal digits, so the widest value described is 99999.99;
        /// the setter itself stores any decimal unchanged.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set { valore = value;
                OnPropertyChanged("Valore");
            }
        }

    }
}
