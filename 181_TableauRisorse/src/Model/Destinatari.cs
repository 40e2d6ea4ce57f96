/*
 * Holds one Destinatari row as six properties whose setters notify through ZENRELORModel. No
 * validation is attached, so any combination of values is accepted.
 */
using Libreria;


namespace TableauRisorse.Model
{
    ///<summary>
    ///Modello della classe per la mappatura della tabella <c>Destinatari</c> del database.
    ///</summary>
    public class Destinatari : ZENRELORModel
    {
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        string camera;
        public string Camera
        {
            get { return camera; }
            set { camera = value; OnPropertyChanged("Camera"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        bool swcontiseparati;
        /// <summary>
        /// Plain bool, false for a new instance.
        /// </summary>
        public bool swContiSeparati
        {
            get { return swcontiseparati; }
            set { swcontiseparati = value; OnPropertyChanged("swContiSeparati"); }
        }

        /// <summary>
        /// Non-nullable, so it is 0 when never set. IdAnagrafica below is an int? and may be null.
        /// </summary>
        int idstruttura;
        public int IdStruttura
        {
            get { return idstruttura; }
            set { idstruttura = value; OnPropertyChanged("IdStruttura"); }
        }

        int? idanagrafica;
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }
    }
}
