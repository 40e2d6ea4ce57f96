/*
 * Meals for one date under a history detail row, with one nullable flag per meal kind. The detail
 * key itself is nullable.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazionipasti
{
    public int Id { get; set; }
    public int? IdStoricoPrenotazioniDettaglio { get; set; }
    public DateTime Data { get; set; }
    public bool? swBreakFast { get; set; }
    public bool? swLunch { get; set; }
    public bool? swDinner { get; set; }
    public bool? swCestino { get; set; }
}
