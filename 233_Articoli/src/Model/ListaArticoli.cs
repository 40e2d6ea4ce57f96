/*
 * Row model for an article list: it carries the article's code, producer, goods group, VAT code,
 * type, unit, end-of-use date, stock, image name and unsold-stock flag, plus three WPF display
 * values (image visibility and two background brushes) that hold no article data themselves.
 */
using System.Windows;
using System.Windows.Media;
using Libreria;

namespace Articoli.Model
{
    public class ListaArticoli : ZENRELORModel
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public short? IdProduttore { get; set; }
        public string? Descrizione { get; set; }
        public string? Produttore { get; set; }
        public int? IdGruppoMerce { get; set; }
        public string? CodiceIva { get; set; }
        public string? TipoArticolo { get; set; }
        public string? htlTipoServizio { get; set; }
        public string? UnitaMisura { get; set; }
        public System.DateTime? DataFineUtilizzo { get; set; }
        public decimal? Esistenza { get; set; }
        public string? Immagine { get; set; }
        public bool? swMaterialeInvenduto { get; set; }

        public Visibility swVisibileImmagine { get; set; }
        public Brush ColoreFineUtilizzoBack { get; set; }
        public Brush ColoreEsistenzaBack { get; set; }
    }
}
