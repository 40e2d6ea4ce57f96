/*
 * Plain holder with no logic: an Id, IdAnagrafica, the optional IdAnagraficaSede, and
 * CapitalprineVane and Iban as strings.
 */
namespace LibreriaMagazzino.Model
{
    public class AziendaStampa
    {
        public int Id { get; set; }
        public string CapitalprineVane { get; set; }
        public int? IdAnagraficaSede { get; set; }
        public int IdAnagrafica { get; set; }
        public string Iban { get; set; }
    }
}
