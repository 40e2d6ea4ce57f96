/*
 * Row of an accounting model, linked to modellicontabili through the required IdModellocontabili
 * and optionally to pianoconti; Rigo is the row number, and IdScheda has no navigation here.
 */
namespace Libreria.Model;

public partial class modellicontabiliconti
{
    public int Id { get; set; }

    public int IdModellocontabili { get; set; }

    public int? IdPianoConti { get; set; }

    public string TipoRigo { get; set; }

    public int Rigo { get; set; }

    public string Segno { get; set; }

    public string TipoConto { get; set; }

    public int? IdScheda { get; set; }

    public bool? swBloccoSegnoPaghe { get; set; }

    public virtual modellicontabili? modellicontabili { get; set; }

    public virtual pianoconti? pianoconti { get; set; }
}
