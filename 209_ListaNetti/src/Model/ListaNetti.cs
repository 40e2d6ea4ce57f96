/*
 * One row of the net-pay list. It is a plain data class outside ZENRELORModel with no change
 * notification, combining personal, bank, address, amount, payment and company-account fields.
 */
namespace ListaNetti.Model;

using System;
using System.Collections.Generic;

public class ListaNetti
{    
    public int ProgressivoAssunzione { get; set; }        
    public int IdAttivita { get; set; }        
    public string RagionprineVane { get; set; }        
    public string CodiceFiscale { get; set; }        
    public string? Iban { get; set; }        
    public string? Bic { get; set; }        
    public string? Intestatario { get; set; }        
    public string? Indirizzo { get; set; }        
    public string? IndirizzoCompleto { get; set; }        
    public string? Cap { get; set; }        
    public string? Citta { get; set; }        
    public string? Provincia { get; set; }        
    /// <summary>
    /// Nullable, so a row can exist with no amount, and code that totals rows must handle null.
    /// </summary>
    public decimal? Netto { get; set; }        
    public int? TipoPagamento { get; set; }        
    public byte? TipoCBI { get; set; }        
    public int? CentroCosto { get; set; }        
    /// <summary>
    /// Stored alongside RagionprineVane so the unaltered name stays available.
    /// </summary>
    public string RagionprineVaneOriginale { get; set; }
    public DateTime? DataNascita { get; set; }
    public string? IbanAzienda { get; set; }
    public int? IdContoCorrenteAzienda { get; set; }    
    public string? NomeBeneficiario { get; set; }    
    public int CodiceAttivita { get; set; }
    public string? DescrizioneAttivita { get; set; }
    public int IdRapporto { get; set; }
    public int IdAnagrafica { get; set; }
    public string? Causale { get; set; }
    /// <summary>
    /// Non-nullable, so a new row starts as false.
    /// </summary>
    public bool swPagato { get; set; }
    public int IdCollegato { get; set; }
    /// <summary>
    /// The constructor fills this with an empty list, so it is non-null after construction unless a
    /// caller assigns null. IdCollegato is a separate single value.
    /// </summary>
    public List<int> IdCollegati { get; set; }
    public ListaNetti()
    {
        IdCollegati = new List<int>();
    }
}
