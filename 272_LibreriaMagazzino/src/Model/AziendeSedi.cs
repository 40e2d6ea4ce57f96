/*
 * Plain holder for a sede row, with no logic. The class is named Aziendesedi, with a lowercase s,
 * unlike the file. IdAziende is a short, the other ids are int, and the utif group is optional
 * strings plus a nullable progressive number.
 */
namespace LibreriaMagazzino.Model
{
    public class Aziendesedi
    {
        public int Id { get; set; }
        public short IdAziende { get; set; }
        public int IdAnagrafica { get; set; }
        public int? GiornoPatrono { get; set; }
        public byte? UnitaOperativa { get; set; }
        public byte? UnitaProduttiva { get; set; }
        public string utifCodiceUtente { get; set; }
        public int? utifProgressivoSede { get; set; }
        public string utifCodiceAccise { get; set; }
        public string utifCodiceUfficio { get; set; }
        public string utifPosizioneFiscale { get; set; }
        public string utifTipoInvio { get; set; }
    }
}
