/*
 * Holds one activity of a company as a bindable model. Each setter stores its value and then
 * raises OnPropertyChanged with the property name, so bound views refresh. IdAziende links the
 * activity back to its company, and instances reach the view-model through the provider's
 * CaricaAttivita list.
 */
using Libreria;

namespace VersamentiDipendenti.Model
{
    /// <summary>
    /// An activity belonging to a company; Codice is a byte, so bridator values range from 0 to 255.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private short idaziende;
        public short IdAziende
        {
            get { return idaziende; }
            set { idaziende = value; OnPropertyChanged("IdAziende"); }
        }
        private byte codice;
        public byte Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }


        public Aziendeattivita()
        {

        }
    }
}
