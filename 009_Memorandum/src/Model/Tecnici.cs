/*
 * Plain data object for a single record with an identifier, a linked IdAnagrafica, a numeric Tipo,
 * a short Sigla, an optional NumeroCassa, an AbilitazioniNotifiche string and a description. Each
 * property keeps its value in a private field. Each setter stores the value first and then calls
 * the base OnPropertyChanged with the property's own name. The setters do not compare old and new
 * values, so assigning the same value still raises the notification.
 */
namespace Memorandum.Model
{
    public class Tecnici : Libreria.ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value;  base.OnPropertyChanged("Id"); }
        }

        private int idanagrafica;

        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value;  base.OnPropertyChanged("IdAnagrafica"); }
        }

        private int tipo;

        public int Tipo
        {
            get { return tipo; }
            set { tipo = value;  base.OnPropertyChanged("Tipo"); }
        }

        private string sigla;

        /// <summary>
        /// The attribute is given a limit of 3 characters. The setter itself does no length check,
        /// so it accepts a longer string.
        /// </summary>
        [Libreria.LunghezzaMax(3)]
        public string Sigla
        {
            get { return sigla; }
            set { sigla = value;  base.OnPropertyChanged("Sigla"); }
        }

        /// <summary>
        /// Nullable byte, so the value is either null or in the range 0 to 255.
        /// </summary>
        private byte? numerocassa;

        public byte? NumeroCassa
        {
            get { return numerocassa; }
            set { numerocassa = value;  base.OnPropertyChanged("NumeroCassa"); }
        }

        private string abilitazioninotifiche;

        /// <summary>
        /// The attribute is given 50 here. As with Sigla, the setter stores any string unchanged.
        /// </summary>
        [Libreria.LunghezzaMax(50)]
        public string AbilitazioniNotifiche
        {
            get { return abilitazioninotifiche; }
            set { abilitazioninotifiche = value;  base.OnPropertyChanged("AbilitazioniNotifiche"); }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                base.OnPropertyChanged("Descrizione");
            }
        }


    }
}
