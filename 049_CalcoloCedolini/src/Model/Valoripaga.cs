/*
 * Stores one dated pay value for an element: IdElemento and Decorrenza always carry a value, while
 * IdLivello, IdRapporto, IdContratto and IdProvincia are nullable keys. The class holds the row
 * only; nothing here picks among rows by date or by which keys are set. Each setter stores the
 * value and calls OnPropertyChanged with the property name.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Valoripaga : ZENRELORModel
    {
        private int id;
        private int idelemento;
        /// <summary>
        /// Each nullable key keeps null distinct from 0, so an unset key stays null.
        /// </summary>
        private int? idlivello;
        private int? idrapporto;
        private int? idcontratto;
        private int? idprovincia;
        /// <summary>
        /// Decorrenza is non-nullable and reads DateTime.MinValue until set.
        /// </summary>
        private DateTime decorrenza;
        private decimal valore;

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdElemento
        {
            get { return idelemento; }

            set
            {
                idelemento = value;
                OnPropertyChanged("IdElemento");
            }
        }

        public int? IdLivello
        {
            get { return idlivello; }

            set
            {
                idlivello = value;
                OnPropertyChanged("IdLivello");
            }
        }

        public int? IdRapporto
        {
            get { return idrapporto; }

            set
            {
                idrapporto = value;
                OnPropertyChanged("IdRapporto");
            }
        }

        public int? IdContratto
        {
            get { return idcontratto; }

            set
            {
                idcontratto = value;
                OnPropertyChanged("IdContratto");
            }
        }

        public int? IdProvincia
        {
            get { return idprovincia; }

            set
            {
                idprovincia = value;
                OnPropertyChanged("IdProvincia");
            }
        }

        public DateTime Decorrenza
        {
            get { return decorrenza; }

            set
            {
                decorrenza = value;
                OnPropertyChanged("Decorrenza");
            }
        }

        /// <summary>
        /// CifreIntere(5) and CifreDecimali(2) are the only declared limits; Valore is not nullable
        /// and reads 0 until set.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }

            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }
    }
}
