/*
 * Code table row with type, code, description and acronym, plus strings for mandatory and optional
 * fields and a nullable specific-origin flag.
 */
namespace Libreria.Model
{
    public class tabellesian
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Acronimo { get; set; }
        public bool? swOrigineSpecifica { get; set; }
        /// <summary>
        /// Both field lists are kept as plain strings; no splitting or parsing happens here.
        /// </summary>
        public string CampiObbligatori { get; set; }
        public string CampiFacoltativi { get; set; }

    }
}
