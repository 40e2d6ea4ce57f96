using System;

namespace Main.Model
{
    /// <summary>Stato dell'attivazione della licenza: i posti di lavoro registrati.</summary>
    public class Attivazione
    {
        public byte NrAccessi { get; set; }
    }

    /// <summary>Posto di lavoro registrato (accessi): il terminale, l'ultimo utente e l'ultimo accesso.</summary>
    public class Accessi
    {
        public string Id { get; set; }
        public string Utente { get; set; }
        public DateTime UltimoAccesso { get; set; }
    }

    /// <summary>Modulo attivo per la licenza, con la sua scadenza.</summary>
    public class ModuliAttivi
    {
        public byte IdModulo { get; set; }
        public DateTime? DataScadenza { get; set; }
    }

    /// <summary>Modulo attivo in un anno, con la sua scadenza e quantità.</summary>
    public class ModuliAttiviAnno
    {
        public int Anno { get; set; }
        public byte IdModulo { get; set; }
        public DateTime DataScadenza { get; set; }
        public int? Quantita { get; set; }
    }

    /// <summary>Tecnico con la ragione sociale della sua anagrafica.</summary>
    public class Tecnico
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int Tipo { get; set; }
    }

    /// <summary>Aggiornamento del programma proposto dal servizio delle attivazioni.</summary>
    public class Aggiornamenti
    {
        public int Id { get; set; }
        public string Release { get; set; }
        public DateTime DataRilascio { get; set; }
        public string NomeFile { get; set; }
        public string NoteFile { get; set; }
        public bool Selezionato { get; set; }
    }
}

namespace Main.Model.CambioGruppo
{
    /// <summary>Database di un gruppo di lavoro.</summary>
    public class Database
    {
        public string Nome { get; set; }
    }
}
