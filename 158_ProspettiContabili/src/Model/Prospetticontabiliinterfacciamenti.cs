/*
 * Models one interface row for a company: a code of up to six characters stored with a
 * sub-account, sign and description, two optional flags for cost centre and subtraction, and a
 * value type. DescrizioniProspetto collects objects of this type in its ListaInterfacciamenti.
 * Every setter here stores its value and then calls OnPropertyChanged with the property name.
 */
using Libreria;

namespace ProspettiContabili.Model
{
    public class Prospetticontabiliinterfacciamenti : ZENRELORModel
    {
        int id;
        /// <summary>
        /// IdAzienda is an int while Aziendeattivita.IdAziende is a short, so copying from this
        /// field into that one needs an explicit cast.
        /// </summary>
        int idazienda;
        string codice;
        string sottoconto;
        string segno;
        string descrizione;
        bool? swcentrocosto;
        string tipovalore;
        bool? swsottrazione;

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdAzienda
        {
            get
            {
                return idazienda;
            }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        [LunghezzaMax(6)]
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(10)]
        public string Sottoconto
        {
            get
            {
                return sottoconto;
            }
            set
            {
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }

        /// <summary>
        /// Segno and TipoValore are each declared as one character, but the setters store longer
        /// strings or null unchanged.
        /// </summary>
        [LunghezzaMax(1)]
        public string Segno
        {
            get
            {
                return segno;
            }
            set
            {
                segno = value;
                OnPropertyChanged("Segno");
            }
        }

        [LunghezzaMax(30)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// swCentroCosto and swSottrazione are bool?, so null is a third state besides true and
        /// false, and code must test them with == true or something similar.
        /// </summary>
        public bool? swCentroCosto
        {
            get
            {
                return swcentrocosto;
            }
            set
            {
                swcentrocosto = value;
                OnPropertyChanged("swCentroCosto");
            }
        }

        [LunghezzaMax(1)]
        public string TipoValore
        {
            get
            {
                return tipovalore;
            }
            set
            {
                tipovalore = value;
                OnPropertyChanged("TipoValore");
            }
        }

        public bool? swSottrazione
        {
            get
            {
                return swsottrazione;
            }
            set
            {
                swsottrazione = value;
                OnPropertyChanged("swSottrazione");
            }
        }
    }
}
