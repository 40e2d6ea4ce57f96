/*
 * Model of a time code offered in the shift screens: an Id, a Codice marked LunghezzaMax(3) and a
 * Descrizione marked LunghezzaMax(30). Each setter raises OnPropertyChanged with its property's
 * name. GPTurniProvider fills instances from database rows, and the view model exposes them as
 * ListaCodiciOrario.
 */
using Libreria;

namespace GPTurni.Model
{
    public class Gpcodiciorario : ZENRELORModel
    {
        public Gpcodiciorario()
        { }

        private int id;
        public int Id
        {
            set
            {
                id = value;

                OnPropertyChanged("Id");

            }
            get
            {
                return id;
            }
        }


        private string codice;
        [LunghezzaMax(3)]
        public string Codice
        {
            set
            {
                codice = value;

                OnPropertyChanged("Codice");

            }
            get
            {
                return codice;
            }
        }


        private string descrizione;
        [LunghezzaMax(30)]
        public string Descrizione
        {
            set
            {
                descrizione = value;

                OnPropertyChanged("Descrizione");

            }
            get
            {
                return descrizione;
            }
        }




    }









}
