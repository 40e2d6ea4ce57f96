/*
 * Links one item (IdArticolo) to one unit of measure (IdUnitaMisure), with a type and an optional
 * coefficient for loading and another for unloading. ListaArticoli keeps these links in its
 * ListaUnitaMisure collection.
 */
using System.ComponentModel.DataAnnotations.Schema;


namespace SituazioneScadenzeLottiMatricole.Model
{
    public class Articoliunitamisure
    {

        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int IdUnitaMisure { get; set; }
        public string TipoCarico { get; set; }
        public decimal? CoefficienteCarico { get; set; }
        public string TipoScarico { get; set; }
        public decimal? CoefficienteScarico { get; set; }
        public string UnitaMisura { get; set; }

        #region Constructors

        public Articoliunitamisure()
        {
        }

        #endregion
    }

}
