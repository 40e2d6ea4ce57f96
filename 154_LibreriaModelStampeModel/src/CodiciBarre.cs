namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// One barcode read, with bridator quantity; the quantity is null when none was read.
    /// </summary>
    public class CodiciBarre
    {
        public string CodiceBarre { get; set; }
        public decimal? Quantita { get; set; }
    }
}
