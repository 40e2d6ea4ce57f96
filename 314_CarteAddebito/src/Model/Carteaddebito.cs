/*
 * Holds one Carteaddebito record as a bindable model. Every property setter stores its value in
 * the backing field and then calls the inherited OnPropertyChanged with the property name, with no
 * equality check, so a notification fires even when the value is unchanged. The IDataErrorInfo
 * indexer treats Codice, Tipo and Stato as required and recomputes the inherited IsValid flag on
 * each lookup. The Estesa region adds display and balance values, and CreditoUtilizzabile is
 * derived from Scaricato and the residual credit.
 */
using System;
using System.Net.Http;
using System.Net.Http.Json;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel;
using Libreria;
using System.Windows.Controls;
using System.Windows;

namespace CarteAddebito.Model
{
public class Carteaddebito : ZENRELORModel, IDataErrorInfo
{
private int id;
private string? codice;
private string? tipo;
private string? stato;
private int? idcomponente;
private DateTime? datainizio;
private DateTime? datafine;
private TimeSpan? orainizio;
private TimeSpan? orafine;
private decimal? sconto;
private bool? swfidelity;
private DateTime dataoraattivazione;
private DateTime? dataoradisattivazione;
private string? utenteattivazione;
private string? utentedisattivazione;
private string? tipoutilizzatore;
private string? titolare;
private string? struttura;
private string? descrizionetipo;
/// <summary>
/// The balance totals are plain decimals that default to zero, so a record with no movements reads
/// 0 rather than null.
/// </summary>
private decimal creditoresiduo;
private decimal ricariche;
private decimal utilizzi;
private decimal scarichi;
private bool scaricato;
private string? camera;
private string? descrizioneorainizio;
private string? descrizioneorafine;
	public int Id
	{
	get => id; 
	set { 
		id = value;
		OnPropertyChanged(nameof(Id));
		} 
	}
	/// <summary>
	/// The 20 given to LunghezzaMax is only declared here. Neither the setter nor the indexer below
	/// checks length; the indexer only tests for empty.
	/// </summary>
	[LunghezzaMax(20)]
	public string? Codice
	{
	get => codice; 
	set { 
		codice = value;
		OnPropertyChanged(nameof(Codice));
		} 
	}
	[LunghezzaMax(1)]
	public string ?Tipo
	{
	get => tipo; 
	set { 
		tipo = value;
		OnPropertyChanged(nameof(Tipo));
		} 
	}
	[LunghezzaMax(1)]
	public string ?Stato
	{
	get => stato; 
	set { 
		stato = value;
		OnPropertyChanged(nameof(Stato));
		} 
	}
	public int? IdComponente
	{
	get => idcomponente; 
	set { 
		idcomponente = value;
		OnPropertyChanged(nameof(IdComponente));
		} 
	}
	public DateTime? DataInizio
	{
	get => datainizio; 
	set { 
		datainizio = value;
		OnPropertyChanged(nameof(DataInizio));
		} 
	}
	public DateTime? DataFine
	{
	get => datafine; 
	set { 
		datafine = value;
		OnPropertyChanged(nameof(DataFine));
		} 
	}
	public TimeSpan? OraInizio
	{
	get => orainizio; 
	set { 
		orainizio = value;
		OnPropertyChanged(nameof(OraInizio));
		} 
	}
	public TimeSpan? OraFine
	{
	get => orafine; 
	set { 
		orafine = value;
		OnPropertyChanged(nameof(OraFine));
		} 
	}
	/// <summary>
	/// The CifreIntere and CifreDecimali attributes carry 3 and 2, but the setter stores any
	/// decimal exactly as given, without rounding.
	/// </summary>
	[CifreIntere(3)]
	[CifreDecimali(2)]
	public decimal? Sconto
	{
	get => sconto; 
	set { 
		sconto = value;
		OnPropertyChanged(nameof(Sconto));
		} 
	}
	public bool? swFidelity
	{
	get => swfidelity; 
	set { 
		swfidelity = value;
		OnPropertyChanged(nameof(swFidelity));
		} 
	}
	/// <summary>
	/// This is non-nullable, unlike DataOraDisattivazione, so an unassigned record holds
	/// DateTime.MinValue here.
	/// </summary>
	public DateTime DataOraAttivazione
	{
	get => dataoraattivazione; 
	set { 
		dataoraattivazione = value;
		OnPropertyChanged(nameof(DataOraAttivazione));
		} 
	}
	public DateTime? DataOraDisattivazione
	{
	get => dataoradisattivazione; 
	set { 
		dataoradisattivazione = value;
		OnPropertyChanged(nameof(DataOraDisattivazione));
		} 
	}
	public string? UtenteAttivazione
	{
	get => utenteattivazione; 
	set { 
		utenteattivazione = value;
		OnPropertyChanged(nameof(UtenteAttivazione));
		} 
	}
	public string? UtenteDisattivazione
	{
	get => utentedisattivazione; 
	set { 
		utentedisattivazione = value;
		OnPropertyChanged(nameof(UtenteDisattivazione));
		} 
	}
	public string? TipoUtilizzatore
	{
	get => tipoutilizzatore; 
	set { 
		tipoutilizzatore = value;
		OnPropertyChanged(nameof(TipoUtilizzatore));
		} 
	}
    /// <summary>
    /// Always null, so a binding only sees per-property messages from the indexer.
    /// </summary>
    public string? Error => null;

    /// <summary>
    /// Each lookup checks all three required fields, not just columnName. IsValid becomes false if
    /// any of them is null or empty, while "Campo obbligatorio" is returned only when the asked
    /// column is itself empty. Example: with Codice "A1", Tipo "" and Stato "X", asking for Stato
    /// returns null yet leaves IsValid false because of Tipo.
    /// </summary>
    public string? this[string columnName]
    {
        get
        {
            // IsValid is reset first so that a record which failed earlier becomes valid again
            // once the missing fields are filled.
            IsValid = true;
            string messaggio = "Campo obbligatorio";
            string? errore = null;
            if (String.IsNullOrEmpty(Codice))
            {
                IsValid = false;
                if(columnName==nameof(Codice)) errore = messaggio;
            }
            // IsNullOrEmpty lets a value made only of spaces pass as filled.
            if (String.IsNullOrEmpty(Tipo))
            {
                IsValid = false;
                if(columnName==nameof(Tipo)) errore = messaggio;
            }
            
            if (String.IsNullOrEmpty(Stato))
            {
                IsValid = false;
                if(columnName==nameof(Stato)) errore = messaggio;
            }
             
            return errore;
            
        }

    }
    #region Estesa
    public string ?Titolare
	{
	get => titolare; 
	set { 
		titolare = value;
		OnPropertyChanged(nameof(Titolare));
		} 
	}
    public string? Struttura
    {
        get => struttura;
        set
        {
            struttura = value;
            OnPropertyChanged(nameof(Struttura));
        }
    }

    /// <summary>
    /// This is an auto-property, so unlike its neighbours it raises no change notification when
    /// assigned.
    /// </summary>
    public int IdStruttura { get; set; }

	public string ?DescrizioneTipo
	{
	get => descrizionetipo; 
	set { 
		descrizionetipo = value;
		OnPropertyChanged(nameof(DescrizioneTipo));
		} 
	}
	public decimal CreditoResiduo
	{
	get => creditoresiduo; 
	set { 
		creditoresiduo = value;
		OnPropertyChanged(nameof(CreditoResiduo));
		} 
	}
	public decimal Ricariche
	{
	get => ricariche; 
	set { 
		ricariche = value;
		OnPropertyChanged(nameof(Ricariche));
		} 
	}
	public decimal Utilizzi
	{
	get => utilizzi; 
	set { 
		utilizzi = value;
		OnPropertyChanged(nameof(Utilizzi));
		} 
	}
	public decimal Scarichi
	{
	get => scarichi; 
	set { 
		scarichi = value;
		OnPropertyChanged(nameof(Scarichi));
		} 
	}
	public bool Scaricato
	{
	get => scaricato; 
	set { 
		scaricato = value;
		OnPropertyChanged(nameof(Scaricato));
		} 
	}
	/// <summary>
	/// Read-only and derived: it returns zero when Scaricato is true, otherwise the residual
	/// credit. For example, creditoresiduo 25.50 with Scaricato true gives 0. The Scaricato and
	/// CreditoResiduo setters raise notifications only under their own names, so a binding to this
	/// property does not refresh from them.
	/// </summary>
	public decimal CreditoUtilizzabile
	{
	get {
	      if (Scaricato)
	            return decimal.Zero;
	        else
	            return creditoresiduo;
	      } 
	}
	public string? Camera
	{
	get => camera; 
	set { 
		camera = value;
		OnPropertyChanged(nameof(Camera));
		} 
	}
	public string? DescrizioneOraInizio
	{
	get => descrizioneorainizio; 
	set { 
		descrizioneorainizio = value;
		OnPropertyChanged(nameof(DescrizioneOraInizio));
		} 
	}
	public string? DescrizioneOraFine
	{
	get => descrizioneorafine; 
	set { 
		descrizioneorafine = value;
		OnPropertyChanged(nameof(DescrizioneOraFine));
		} 
	}
    #endregion
}
}
