namespace Stampadocumenti.Model
{
    /// <summary>
    /// A contract row for the contract filter; Cantiere is the one site ctrCantiere accepts for it.
    /// </summary>
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? Cantiere { get; set; }
    }

    /// <summary>
    /// A site row for the site filter.
    /// </summary>
    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// A cost-centre row for the cost-centre filter.
    /// </summary>
    public class Centricosto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// A sending mail account; IdTecnico is the technician whose registry e-mail is the account's,
    /// who sends the documents and records the memorandum.
    /// </summary>
    public class Account
    {
        public int Id { get; set; }
        public string IndirizzoEmail { get; set; }
        public string Descrizione { get; set; }
        public bool? Predefinito { get; set; }
        public int? IdTecnico { get; set; }
    }

    /// <summary>
    /// A customer's delivery destination with its registry record, printed on the document.
    /// </summary>
    public class Clifordestinazioni
    {
        public int Id { get; set; }
        public int IdClifor { get; set; }
        public int IdAnagrafica { get; set; }
        public GestioneAnagrafica.Model.Anagrafica AnagraficaDestinazione { get; set; }
    }

    /// <summary>
    /// A carrier with its registry record; Descrizione is the carrier's name.
    /// </summary>
    public class Vettori
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public GestioneAnagrafica.Model.Anagrafica Anagrafica { get; set; }
    }
}
