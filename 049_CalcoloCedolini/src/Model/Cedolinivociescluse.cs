/*
 * Links a payslip id to an item id under its own Id; nothing here stops the same pair from
 * appearing in two rows, and all three ids read 0 until set.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedolinivociescluse : ZENRELORModel
    {
        private int id;

        private int idcedolini;

        private int idvoce;

        #region Proprieta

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

        public int IdVoce
        {
            get { return idvoce; }

            set
            {
                idvoce = value;
                OnPropertyChanged("IdVoce");
            }
        }

        #endregion
    }
}
