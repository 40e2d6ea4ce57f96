using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// A grouping of size/colour entries. It links to Tagliecoloritb by both Id and code, and
    /// carries bridator own barcode prefix.
    /// </summary>
    public class Tagliecoloriraggruppamenti
    {
        public int Id { get; set; }
        public int IdTaglieColoriTb { get; set; }
        public int CodiceTaglieColoriTb { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public short? PrefissoBarCodeTaglieColori { get; set; }
    }
}
