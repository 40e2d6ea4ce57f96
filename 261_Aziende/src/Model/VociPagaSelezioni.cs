namespace Aziende.Model
    {
    /// <summary>
    /// A pay-item selection of the activity's default contract; the blank first entry has no Id.
    /// </summary>
    public class VociPagaSelezioni
        {
        public int? Id { get; set; }
        public string Descrizione { get; set; }
        }
    }
