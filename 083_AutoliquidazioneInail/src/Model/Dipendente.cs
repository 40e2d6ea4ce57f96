/*
 * Per-payslip employee data: month, pay, exemption, qualification, employment relationship and
 * dates, with flags for apprentice, maternity replacement and intern.
 */
using System;

namespace AutoliquidazioneInail.Model;

public class Dipendente
{
    public int IdCedolino { get; set; }
    public int Mese { get; set; }
    public string Nome { get; set; }
    /// <summary>
    /// Imponibile, PercentualeEsenzione, the dates and GiorniRetribuiti are nullable, so arithmetic
    /// on them yields null when any operand is null.
    /// </summary>
    public int? Imponibile { get; set; }
    public string CodiceEsenzione { get; set; }
    public decimal? PercentualeEsenzione { get; set; }
    public bool swApprendista { get; set; }
    public bool swSostituzioneMaternita { get; set; }
    public int IdQualifica { get; set; }
    public string DescrizioneQualifica { get; set; }
    public string QualificaAssicurativa { get; set; }
    public int IdRapporto { get; set; }
    public int Matricola { get; set; }
    public DateTime? DataAssunzione { get; set; }
    public DateTime? DataLicenziamento { get; set; }
    public bool swStagista { get; set; }
    public decimal? GiorniRetribuiti { get; set; }

}
