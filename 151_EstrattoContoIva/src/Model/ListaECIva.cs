using System;

namespace EstrattoContoIva.Model;

/// <summary>
/// One VAT line of a journal entry in the statement: the entry's fields copied by GetListaEC,
/// then the causale and counterpart codes and descriptions that CaricaDati looks up.
/// </summary>
public class ListaECIva
{
    public int IdPriman { get; set; }
    public DateTime DataRegistrazione { get; set; }
    public int NumeroRegistrazione { get; set; }
    public DateTime? DataDocumento { get; set; }
    public string NumeroDocumento { get; set; }
    public string ProtocolloIva { get; set; }
    public int? Contropartita { get; set; }
    public string TipoContropartita { get; set; }
    public int? IdCausaleContabile { get; set; }
    public decimal? TotaleRegistrazione { get; set; }
    public string CodiceIva { get; set; }
    public decimal? Imponibile { get; set; }
    public decimal? Imposta { get; set; }
    public string Causale { get; set; }
    public string DescrizioneCausale { get; set; }
    public string AggiornamentoIva { get; set; }
    public int? CodiceContropartita { get; set; }
    public string DescrizioneContropartita { get; set; }
}
