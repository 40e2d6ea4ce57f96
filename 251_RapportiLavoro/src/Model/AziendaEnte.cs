/*
 * Holds one AziendaEnte record with an Id, a Descrizione and a Matricola as a bindable model whose
 * setters store each value and raise a change notification. There is no validation, so any field
 * may be null. Matricola is a string, so leading zeros or letters in it are kept.
 */
using Libreria;
using static Libreria.clsStringhe;

namespace RapportiLavoro.Model
{
    public class AziendaEnte : ZENRELORModel
    {
        int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        string descrizione;
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        string matricola;
        public string Matricola
        {
            get => matricola;
            set
            {
                matricola = value;
                OnPropertyChanged(nameof(Matricola));
            }
        }
    }
}
