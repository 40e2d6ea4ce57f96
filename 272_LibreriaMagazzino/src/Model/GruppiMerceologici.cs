/*
 * Holds a product group as a flat record: a Descrizione, an optional IdParent, sales and purchase
 * sottoconto ids, and display data (Sigla, Colore, Immagine, OrdineVenditaBanco). Every field
 * except Id is a string or nullable.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    public class GruppiMerceologici
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? IdParent { get; set; }
        public int? SottocontoVendite { get; set; }
        public int? SottocontoAcquisti { get; set; }
        public string Sigla { get; set; }
        public bool? swFood { get; set; }
        public string Colore { get; set; }
        public string Immagine { get; set; }
        public int? OrdineVenditaBanco { get; set; }
        public string sianCategoria { get; set; }
    }
}
