/*
 * Bindable banca ore record with an integer Id and a text Descrizione. Each setter stores the
 * value and then raises OnPropertyChanged with the property's name, so bound views refresh.
 */
using Libreria;

namespace BancaOre.Model
{
    public class Bancaore : ZENRELORModel
    {
        private int id;
        private string descrizione;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        [LunghezzaMax(40)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }


    }
}
