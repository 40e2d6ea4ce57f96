/*
 * Holds the 770 withholding defaults of one anagrafica, as returned by
 * CertificazioniProvider.GetDati770. CertificazioniVVM.LeggiClifor copies them into blank fields
 * of a certificate, taking either the percipient's values or the company's.
 */
namespace Certificazioni.Model;

public class Anagraficadati770
{
	public int IdAnagrafica { get; set; }
    public decimal? RitenutaAcconto { get; set; }
    public decimal? BaseImponibile { get; set; }
    public string CodiceTributo { get; set; }
    public string IdCodiciIva { get; set; }
    public decimal? ContributoCassaPrevidenza { get; set; }
    public decimal? Enasarco { get; set; }
    public string CausalePagamento { get; set; }
    public string CodiciIvaSpeseAnticipate { get; set; }
    public decimal? BaseImponibileEnasarco { get; set; }
    public decimal? MassimaleEnasarco { get; set; }
    public decimal? ContributoCassaPrevidenza02 { get; set; }
}
