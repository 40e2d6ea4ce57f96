/*
 * Discount or supplement applied to a history detail row from a required DataInizio. It has an
 * optional DataFine and a decimal value.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazionisconti
{
    public int Id { get; set; }
    public int IdPrenotazioniStoricoDettaglio { get; set; }
    public int IdScontiSupplementi { get; set; }
    public DateTime DataInizio { get; set; }
    public DateTime? DataFine { get; set; }
    public decimal Valore { get; set; }
    public string TipoAddebito { get; set; }
}
