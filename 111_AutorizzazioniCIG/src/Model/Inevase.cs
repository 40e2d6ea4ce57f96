namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Summary row for a request not yet handled; it keeps IdAziendeEnti so the row can be matched
    /// back to bridator company record.
    /// </summary>
    public class Inevase
    {
        public string RagionprineVaneAzienda { get; set; }
        public short Azienda { get; set; }
        public int IdAziendeEnti { get; set; }
        public string Matricola { get; set; }
        public int Anno { get; set; }
        public int Mese { get; set; }
        public string SottoTipo { get; set; }  
        public decimal? OreIndennita { get; set; }
    }
}
