using System;
using System.Collections.ObjectModel;

namespace StampaPrimaNota.Model
{
    /// <summary>
    /// An accounting activity of the company, with its yearly data in ListaEsercizi.
    /// </summary>
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; } = new ObservableCollection<Aziendeattivitadatiannuali>();
    }

    /// <summary>
    /// The data of one fiscal year (Anno) of an activity.
    /// </summary>
    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
    }

    /// <summary>
    /// A contract of the company; Cantiere is the one site tied to it.
    /// </summary>
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? Cantiere { get; set; }
    }

    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    public class Centricosto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
