/*
 * Plain data holder for a Risorse record with auto-properties only, no base class and no change
 * notification, so a bound view does not refresh when a property is assigned in code.
 */
using System.ComponentModel.DataAnnotations;

using Libreria;

namespace CarteAddebito.Model
{
public class Risorse
{
	public int Id { get; set; }
	public int IdStrutturaRicettiva { get; set; }
	public int IdTipologieRisorse { get; set; }
	public string? Codice { get; set; }
	public string? Descrizione { get; set; }
	public byte? Raggruppamento { get; set; }
	public short? Ordine { get; set; }
	public short? QuantitaMassima { get; set; }
	public bool? swEsterna { get; set; }
	public byte? GiorniFornitura { get; set; }
	public bool? swObsoleto { get; set; }
}
}
