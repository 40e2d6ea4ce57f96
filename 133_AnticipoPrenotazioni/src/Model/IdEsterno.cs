namespace AnticipoPrenotazioni.Model
{
    /// <summary>
    /// A booking row paired with its latest history row, as the queries of the agency print
    /// select them.
    /// </summary>
    public class IdEsterno<TPrenotazione, TStorico>
    {
        public TPrenotazione prenotazione { get; set; }
        public TStorico storico { get; set; }
    }
}
