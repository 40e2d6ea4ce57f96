/*
 * Stores one calculated pay value of a payslip: a byte IndiceCalcolo, a short Descrizione and a
 * nullable Valore. Each setter assigns and then calls OnPropertyChanged with the property name.
 */
using Libreria;
using System.Windows;

namespace CalcoloCedolini.Model
{
    public class Cedolinivaloripaga : ZENRELORModel
    {
        private int id;
        private int idcedolini;
        private byte indicecalcolo;
        private string descrizione;
        private decimal? valore;

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdCedolini
        {
            get { return idcedolini; }

            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }

        /// <summary>
        /// IndiceCalcolo is a byte, so it holds only 0 to 255.
        /// </summary>
        public byte IndiceCalcolo
        {
            get { return indicecalcolo; }

            set
            {
                indicecalcolo = value;
                OnPropertyChanged("IndiceCalcolo");
            }
        }

        [LunghezzaMax(20)]
        public string Descrizione
        {
            get { return descrizione; }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// A null Valore stays distinct from 0; CifreIntere(6) and CifreDecimali(2) are the only
        /// limits declared.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Valore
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
