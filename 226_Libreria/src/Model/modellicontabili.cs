namespace Libreria.Model;

public partial class modellicontabili
{
    /// <summary>
    /// Accounting template that drives posting. The update fields select whether the chart of
    /// accounts and the VAT records are updated.
    /// </summary>
    public int Id { get; set; }

    public string Codice { get; set; }

    public string Descrizione { get; set; }

    public string TipoModello { get; set; }

    public string RegistroIVA { get; set; }

    public string AggiornamentoPco { get; set; }

    public string AggiornamentoIva { get; set; }

    /// <summary>
    /// Bridator rows, VAT codes and the causals that use it hang off these collections.
    /// </summary>
    public virtual List<causalicontabili>? causalicontabili {get;set;} = new List<causalicontabili>();

    public virtual List<modellicontabiliconti>? modellicontabiliconti {get;set;} = new List<modellicontabiliconti>();

    public virtual List<modellicontabiliiva>? modellicontabiliiva {get;set;} = new List<modellicontabiliiva>();
}
