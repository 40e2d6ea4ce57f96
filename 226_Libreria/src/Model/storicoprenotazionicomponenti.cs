/*
 * Person entry under a history detail row, linked to registry records. It holds presence,
 * tourist-tax exemption and charge-blocking data.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazionicomponenti
{
    public int Id { get; set; }
    public int IdStoricoPrenotazioniDettaglio { get; set; }
    public int? IdAnagrafica { get; set; }
    public bool? swPresente { get; set; }
    public string? CodiceResidenzaIstat { get; set; }
    public string? EsenzioneTassaSoggiorno { get; set; }

    /// <summary>
    /// The exemption start date is nullable independently of EsenzioneTassaSoggiorno. An exemption
    /// code can therefore exist without a start date.
    /// </summary>
    public DateTime? DecorrenzaEsenzioneTassaSoggiorno { get; set; }

    public decimal? TassaSoggiornoEffettuata { get; set; }
    public bool? swForzaturaTassaCliente { get; set; }
    public bool? swBloccoAddebiti { get; set; }
    public string? Avviso { get; set; }
    public int? IdAnagraficaIntestazione { get; set; }
    public bool? swOspite { get; set; }
}
