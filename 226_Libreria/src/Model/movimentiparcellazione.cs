/*
 * Records a billable service entry for a company and a customer, with a quantity, an optional
 * value and an optional technician. IdParcella can attach it to a parcella.
 */
using Libreria.Model;

namespace Libreria.Model;

public class movimentiparcellazione
{
    /// <summary>
    /// Starts datiferighimovimenti as an empty list, so lines can be added to a new instance
    /// without a null check.
    /// </summary>
    public movimentiparcellazione()
    {
        datiferighimovimenti = new List<datiferighimovimenti>();
    }

    public int Id { get; set; }

    public short IdAzienda { get; set; }

    public int IdServizio { get; set; }

    public int? IdTecnico { get; set; }

    public int Quantita { get; set; }

    public decimal? Valore { get; set; }

    public short IdCliente { get; set; }

    public DateTime Data { get; set; }

    public bool swManuale { get; set; }

    public int? IdParcella { get; set; }

    public string Descrizione { get; set; }

    public virtual aziende aziende { get; set; }

    public virtual articoli articoli { get; set; }

    public virtual tecnici tecnici { get; set; }

    public virtual aziende aziende_IdCliente { get; set; }

    public virtual parcella parcella { get; set; }

    public virtual List<datiferighimovimenti> datiferighimovimenti { get; set; }
}
