namespace Disponibilita.Model
{
    /// <summary>
    /// A room type with bridator room total, an optional overbooking flag and an optional sort order.
    /// </summary>
    public class Tipologierisorse
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
        public int TotaleCamere { get; set; }
        public bool? swOverbooking { get; set; }
        public int? Ordine { get; set; }
    }
}
