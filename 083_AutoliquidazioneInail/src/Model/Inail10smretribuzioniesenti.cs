/*
 * Holds a single Inail10smretribuzioniesenti item: a Tipo and a Codice string, a whole-number
 * Importo, and an IdInail10sm key. Inail10sm holds these items in its ListaRetribuzioniEsenti
 * collection. Each setter stores its value unchanged, with no validation, and raises a change
 * notice under the property's own name.
 */
namespace AutoliquidazioneInail.Model
{
    public class Inail10smretribuzioniesenti : Libreria.ZENRELORModel
    {
        int id;
        int idinail10sm;
        string tipo;
        string codice;
        int importo;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdInail10sm
        {
            get => idinail10sm;
            set
            {
                idinail10sm = value;
                OnPropertyChanged("IdInail10sm");
            }
        }

        public string Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public int Importo
        {
            get => importo;
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }


    }
}
