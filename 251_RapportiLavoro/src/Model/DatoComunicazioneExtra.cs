/*
 * Plain holder of personal data fields. DataNascita is a non-nullable DateTime that defaults to
 * DateTime.MinValue, while every string is nullable.
 */
namespace RapportiLavoro.Model
{
    public class DatoComunicazioneExtra
    {
        public string? Dipendente { get; set; }
        public string? Sesso { get; set; }
        public DateTime DataNascita { get; set; }
        public string? LuogoNascita { get; set; }
        public string? Indirizzo { get; set; }
        public string? ComuneResidenza { get; set; }
        public string? CodiceFiscale { get; set; }
    }
}
