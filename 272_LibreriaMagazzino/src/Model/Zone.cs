using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// A zone, keyed only by bridator Codice.
    /// </summary>
    public class Zone
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
