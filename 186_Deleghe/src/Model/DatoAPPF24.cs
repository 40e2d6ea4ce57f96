/*
 * Plain data carrier with auto-properties and no logic: ids, month, company and person names,
 * e-mail, type and description. Every string member is nullable, while the int members default to
 * 0.
 */
namespace Deleghe.Model
{
    public class DatoAPPF24
    {
        public int id { get; set; }
        public string? idUtente { get; set; }
        public string? idAzienda { get; set; }
        public int meseCompetenza { get; set; }
        public string? ragSocialeAzienda { get; set; }
        public int idCedolino { get; set; }
        public int idCedoliniTipi { get; set; }
        public string? Descrizione { get; set; }
        public string? cedolino { get; set; }
        public string? email { get; set; }
        public string? idConsulente { get; set; }
        public string? ragionprineVaneConsulente { get; set; }
        public string? ragionprineVaneDipendente { get; set; }
        public string? Tipo { get; set; }
        public string? LicenzaUso { get; set; }

    }
}
