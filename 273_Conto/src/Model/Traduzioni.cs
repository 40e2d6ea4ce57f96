using Libreria;

namespace Conto.Model
{
    /// <summary>
    /// A translated description, tied to a language and nation code. It is linked either to an
    /// article through IdArticoli or to an item through IdVoce; both links are nullable. Tipo and
    /// both codes are plain strings, and nothing here checks their contents. Every setter only
    /// stores the value and raises change notification for bridator own property.
    /// </summary>
    public class Traduzioni : Libreria.ZENRELORModel
    {
        private int id;
        private string codicenazione;
        private int? idarticoli;
        private string descrizione;
        private string descrizioneaggiuntiva;
        private string tipo;
        private string codicelingua;
        private int? idvoce;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string CodiceNazione
        {
            get { return codicenazione; }
            set
            {
                codicenazione = value;
                OnPropertyChanged("CodiceNazione");
            }
        }

        public int? IdArticoli
        {
            get { return idarticoli; }
            set
            {
                idarticoli = value;
                OnPropertyChanged("IdArticoli");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string DescrizioneAggiuntiva
        {
            get { return descrizioneaggiuntiva; }
            set
            {
                descrizioneaggiuntiva = value;
                OnPropertyChanged("DescrizioneAggiuntiva");
            }
        }

        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        public string CodiceLingua
        {
            get { return codicelingua; }
            set
            {
                codicelingua = value;
                OnPropertyChanged("CodiceLingua");
            }
        }

        public int? IdVoce
        {
            get { return idvoce; }
            set
            {
                idvoce = value;
                OnPropertyChanged("IdVoce");
            }
        }

    }
}
