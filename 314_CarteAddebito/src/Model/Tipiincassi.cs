/*
 * Holds one Tipiincassi record as a bindable model whose setters store the field and then call the
 * inherited OnPropertyChanged. The IDataErrorInfo indexer makes Descrizione the only required
 * field.
 */
using System;
using System.Net.Http;
using System.Net.Http.Json;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel;
using Libreria;

namespace CarteAddebito.Model
{
public class Tipiincassi : ZENRELORModel, IDataErrorInfo
{
private int id;
private string? descrizione;
private byte? tipocbi;
private bool? swcoordintecedolino;
private int? sottocontocontabile;
private bool? swcontanti;
	public int Id
	{
	get => id; 
	set { 
		id = value;
		OnPropertyChanged(nameof(Id));
		} 
	}
	/// <summary>
	/// The 40 given to LunghezzaMax is only declared here; the indexer below checks for emptiness,
	/// not length.
	/// </summary>
	[LunghezzaMax(40)]
	public string? Descrizione
	{
	get => descrizione; 
	set { 
		descrizione = value;
		OnPropertyChanged(nameof(Descrizione));
		} 
	}
	public byte? TipoCBI
	{
	get => tipocbi; 
	set { 
		tipocbi = value;
		OnPropertyChanged(nameof(TipoCBI));
		} 
	}
	public bool? swCoordinteCedolino
	{
	get => swcoordintecedolino; 
	set { 
		swcoordintecedolino = value;
		OnPropertyChanged(nameof(swCoordinteCedolino));
		} 
	}
	public int? SottocontoContabile
	{
	get => sottocontocontabile; 
	set { 
		sottocontocontabile = value;
		OnPropertyChanged(nameof(SottocontoContabile));
		} 
	}
	public bool? swContanti
	{
	get => swcontanti; 
	set { 
		swcontanti = value;
		OnPropertyChanged(nameof(swContanti));
		} 
	}
    #region Validazione
    public string? Error => null;

    /// <summary>
    /// Each lookup resets IsValid and sets it to false whenever Descrizione is null or empty,
    /// whatever column is asked. The message is returned only for Descrizione itself. Example: with
    /// Descrizione "", a lookup for TipoCBI returns null but leaves IsValid false.
    /// </summary>
    public string? this[string columnName]
    {
        get
        {
            IsValid = true;
            string messaggio = "Campo obbligatorio";
            string? errore = null;
            if (String.IsNullOrEmpty(Descrizione))
            {
                IsValid = false;
                if(columnName==nameof(Descrizione)) errore = messaggio;
            }
            return errore;
            
        }

    }
    #endregion
    
}
}
