namespace LibreriaWS.Models
{
    /// <summary>
    /// One usage record for the outside usage-log service: what was done (App, EventType, Details,
    /// Quantity), on which date (yyyyMMdd) and for which licence and company.
    /// </summary>
    public class ContelaRequest
    {
        public string ProcessingDate { get; set; }
        public int App { get; set; }
        public int EventType { get; set; }
        public string CompanyVat { get; set; }
        public string CompanyName { get; set; }
        public string UserName { get; set; }
        public string Details { get; set; }
        public int Quantity { get; set; }
        public string EventDate { get; set; }
        public string CompanyKey { get; set; }
    }
}
