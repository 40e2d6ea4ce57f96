/*
 * Plain data row with non-nullable Id, IdStudio and IdAnagrafica keys, plus a nullable byte and
 * four nullable strings. It has no behaviour.
 */
namespace Intrastat.Model
{
    public class Studioprofessionisti
    {
        public int Id { get; set; }
        public int IdStudio { get; set; }
        public int IdAnagrafica { get; set; }
        public byte? TipoProfessionista { get; set; }
        public string? CodiceCassaEdile { get; set; }
        public string? CartellaEntratel { get; set; }
        public string? PasswordEntratel { get; set; }
        public string? CodiceFondoEst { get; set; }
    }
}
