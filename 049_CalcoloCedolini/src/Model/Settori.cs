/*
 * Bindable record with Id, Descrizione and Tipo, which raise OnPropertyChanged on every set, and a
 * Contributi auto-property.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Settori : ZENRELORModel
    {
        int id;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        string descrizione;

        [LunghezzaMax(40)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        string tipo;

        [LunghezzaMax(2)]
        public string Tipo
        {
            get
            {
                return tipo;
            }

            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        public Settoricontributi Contributi { get; set; }

        public Settori()
        {
            // Creating Contributi here makes it non-null right after construction, but every field
            // in it is at its default, and the public setter can still replace it with null
            // without notice.
            Contributi = new Settoricontributi();
        }
    }
}
