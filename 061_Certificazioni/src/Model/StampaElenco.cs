/*
 * One row of the monthly certificate list report, filled by CertificazioniVVM.StampaElenco from
 * each listed certificate.
 */
using System;

namespace Certificazioni.Model;

public class StampaElenco
{
    public string Tributo { get; set; }
    public string Percipiente { get; set; }
    public DateTime DataDocumento { get; set; }
    public decimal Compenso { get; set; }
    public decimal Ritenuta { get; set; }
}
