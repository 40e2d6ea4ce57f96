using System.Collections.ObjectModel;

namespace ChiusuraEsercizio.Model
{
    /// <summary>
    /// An accounting activity of the company, with its yearly data in ListaEsercizi.
    /// </summary>
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; } = new ObservableCollection<Aziendeattivitadatiannuali>();
    }

    /// <summary>
    /// The data of one fiscal year (Anno) of an activity, with its closing and opening flags.
    /// </summary>
    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
        public bool? AperturaEffettuata { get; set; }
        public bool? ChiusuraEffettuata { get; set; }
    }
}
