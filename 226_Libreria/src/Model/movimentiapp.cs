/*
 * Entity Framework entity for the movimentiapp table, a parent row tied to a required clifor, with
 * optional deposito links, an optional clifordestinazioni, up to three incasso slots and a list of
 * movimentiapparticoli rows.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentiapp
    /// </summary>
    public class movimentiapp
    {
        public int Id { get; set; }
        public int IdClifor { get; set; }
        public int? IdDeposito { get; set; }
        public int? IdDepositoCarico { get; set; }
        /// <summary>
        /// Incasso slots 1 to 3 each pair IdTipoIncassoN with ImportoIncassoN and the
        /// tipiincassi_IdTipoIncassoN navigation for the same N.
        /// </summary>
        public int? IdTipoIncasso1 { get; set; }
        public int? IdTipoIncasso2 { get; set; }
        public int? IdTipoIncasso3 { get; set; }
        public int? IdDestinazione { get; set; }
        public decimal? ImportoIncasso1 { get; set; }
        public decimal? ImportoIncasso2 { get; set; }
        public decimal? ImportoIncasso3 { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual deposito deposito { get; set; }
        /// <summary>
        /// deposito_IdDepositoCarico is a second navigation to deposito, told apart from deposito
        /// by its suffix.
        /// </summary>
        public virtual deposito deposito_IdDepositoCarico { get; set; }
        public virtual tipiincassi tipiincassi_IdTipoIncasso1 { get; set; }
        public virtual tipiincassi tipiincassi_IdTipoIncasso2 { get; set; }
        public virtual tipiincassi tipiincassi_IdTipoIncasso3 { get; set; }
        public virtual clifordestinazioni clifordestinazioni { get; set; }
        public virtual List<movimentiapparticoli>? movimentiapparticoli { get; set; }

        /// <summary>
        /// The list starts empty, so lines can be added to a new instance before it is saved.
        /// </summary>
        public movimentiapp()
        {
            this.movimentiapparticoli = new List<movimentiapparticoli>();
        }
    }
}
