/*
 * Holds a plain data carrier with a code, description, link and two main names, and a bindable
 * error row built from one Errore of the validator's XML result. The ErroriUniemens constructor
 * flattens an Errore into two strings. Testa gets the context, a severity label, the message and
 * the wrong data, and Corpo gets the key name and value pairs. The constructor also picks a brush
 * from the severity.
 */
using System;
using System.Linq;
using System.Xml.Serialization;
using System.Windows.Media;

namespace ControlliTelematici.Model
{
    public class JsonItem
    {
        public string codiceFornitura { get; set; }
        public string descrizione { get; set; }
        public string link { get; set; }
        public string mainControllo { get; set; }
        public string mainDiagnostico { get; set; }
    }
    public class ErroriUniemens : Libreria.ZENRELORModel
    {

        string testa;
        string corpo;
        Brush colore;
        public string Testa
        {
            get { return testa; }
            set 
            {
                testa = value;
                OnPropertyChanged("Testa");
            }
        }
        public string Corpo
        {
            get { return corpo; }
            set
            {
                corpo = value;
                OnPropertyChanged("Corpo");
            }
        }
        public Brush Colore
        {
            get { return colore; }
        }
        /// <summary>
        /// Severity "2" gives the forzabile label and Orange, and any other non-empty value gives
        /// the bloccante label and Red. An empty severity adds no label and leaves Colore null.
        /// Each argument adds "name = value " with a trailing space, and an empty value shows as
        /// "(assente)".
        /// </summary>
        public ErroriUniemens(Errore errore)
        {
            testa = errore.contesto + Environment.NewLine;
            if (!string.IsNullOrEmpty(errore.gravita))
            {
                testa += (errore.gravita == "2") ? "ERRORE FORZABILE : " : "ERRORE BLOCCANTE : ";
                colore = (errore.gravita == "2") ? Brushes.Orange : Brushes.Red;
            }
            if(errore.Msg!=null)
                testa += errore.Msg.Value + Environment.NewLine;
            if (errore.Argomento != null)
            {
                testa += "DATI ERRATI : ";
                foreach (ErroreArgomento argomento in errore.Argomento)
                {
                    testa += argomento.DatoErrato + " = ";
                    testa += ((!string.IsNullOrEmpty(argomento.Value)) ? argomento.Value : "(assente)");

                    testa += " ";
                }
            }
            if (errore.Chiave != null)
            {
                // Keys are joined with single spaces, and none follows the last one. For example,
                // keys A=1 and B=2 give "A= 1 B= 2". With no keys, Corpo stays null.
                foreach (ErroreChiave chiave in errore.Chiave.ToList())
                    {
                        corpo += chiave.Nome + "= " + chiave.Value;
                        if(chiave != errore.Chiave.Last())
                            corpo +=" ";
                    }

            }

        }
		public ErroriUniemens() 
        { 
        }

    }
}
