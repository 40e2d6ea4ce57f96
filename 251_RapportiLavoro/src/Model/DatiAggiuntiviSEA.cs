/*
 * Bindable record of an Id, a Codice and a Descrizione plus five further string properties, each
 * setter raising OnPropertyChanged with its own name. The five further properties carry
 * OrdineClasse with Valore numbered 0 through 4 in declaration order. Id, Codice and Descrizione
 * carry no such attribute.
 */
using Libreria;
using System.ComponentModel.DataAnnotations;

namespace RapportiLavoro.Model
{
    public class DatiAggiuntiviSEA : ZENRELORModel
    {
        private int id;

        private string codice;

        private string descrizione;

        /// <summary>
        /// Backing fields for the five numbered properties. Like the other fields, they start null
        /// and are not checked for length or content in this class.
        /// </summary>
        private string codicearmadietto;
        private string divisa;
        private string portanome;
        private string espritcard;
        private string schedaconsumi;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        [OrdineClasse(Valore = 0)]
        public string CodiceArmadietto
        {
            get { return codicearmadietto; }
            set { codicearmadietto = value; OnPropertyChanged("CodiceArmadietto"); }
        }

        [OrdineClasse(Valore = 1)]
        public string Divisa
        {
            get { return divisa; }
            set { divisa = value; OnPropertyChanged("Divisa"); }
        }

        [OrdineClasse(Valore = 2)]
        public string PortaNome
        {
            get { return portanome; }
            set { portanome = value; OnPropertyChanged("PortaNome"); }
        }

        [OrdineClasse(Valore = 3)]
        public string EspritCard
        {
            get { return espritcard; }
            set { espritcard = value; OnPropertyChanged("EspritCard"); }
        }

        /// <summary>
        /// Valore 4 is the highest number in use in this group. A property added to the group would
        /// need its own Valore alongside these.
        /// </summary>
        [OrdineClasse(Valore = 4)]
        public string SchedaConsumi
        {
            get { return schedaconsumi; }
            set { schedaconsumi = value; OnPropertyChanged("SchedaConsumi"); }
        }
    }
}
