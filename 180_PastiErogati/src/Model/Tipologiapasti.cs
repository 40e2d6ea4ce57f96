namespace PastiErogati.Model
{
    /// <summary>
    /// Meal type; the edit combo box stores bridator Id in IdTipologiaPasti.
    /// </summary>
    public class Tipologiapasti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public decimal? Importo { get; set; }
        public bool?  swPastiErogatiImporto { get; set; }
        public bool? swTipologiaHotel { get; set; }

    }
}
