/*
 * Standalone pay table row keyed by CCNL and level codes, with no navigation; its three numeric
 * fields are non-nullable, so they are zero when unset.
 */
namespace Libreria.Model;

public partial class livelliretribuzionianpal
{
    public int Id { get; set; }

    public string CodiceCCNL { get; set; }

    public string CodiceLivello { get; set; }

    public string DescrizioneLivello { get; set; }

    public int Mensilita { get; set; }

    public decimal DivisoreOrario { get; set; }

    public decimal LordoMensile { get; set; }
}
