/*
 * One printable report row: an employee's day, with two pairs of in/out times as text and a total
 * in minutes. It also holds the cost-centre grouping fields that the view-model fills in before
 * the report window opens.
 */
using Libreria;
using System;

namespace GPStatisticaDipendenti.Model
{
  public class GPStatisticaDipendentiStampa: ZENRELORModel
  {
    public int ProgressivoAssunzione { get; set; }

    public int? IdCentroCosto { get; set; }
    public string DescrizioneCentroCosto { get; set; }

    /// <summary>
    /// Distinct employees in this row's group, set by the view-model.
    /// </summary>
    public int TotaliCentroCosto { get; set; }

    public string RagionprineVane { get; set; }

    public string Dipendente { get; set; }

    public string Giorno { get; set; }

    public DateTime Data { get; set; }

    public string OraIngresso1 { get; set; }

    public string OraUscita1 { get; set; }

    public string OraIngresso2 { get; set; }

    public string OraUscita2 { get; set; }

    public double TotaliMinuti { get; set; }

  }
}
