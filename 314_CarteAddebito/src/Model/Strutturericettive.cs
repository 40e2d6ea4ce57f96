/*
 * Holds one Strutturericettive record as a bindable model. Every setter stores the value in its
 * backing field and then calls the inherited OnPropertyChanged with the property name. There is no
 * validation or IDataErrorInfo here, so any value is accepted, including null for the nullable
 * fields.
 */
using System.ComponentModel.DataAnnotations;

using Libreria;

namespace CarteAddebito.Model
{
public class Strutturericettive : ZENRELORModel
{
private int id;
private string? descrizione;
private string? tipoesercizio;
private string? categoria;
/// <summary>
/// IdAzienda and IdAttivita are nullable, while CodiceAzienda and CodiceAttivita below are
/// non-nullable and read 0 until assigned.
/// </summary>
private short? idazienda;
private int? idattivita;
private string? comunesede;
private int codiceazienda;
private int codiceattivita;
private string? provinciasede;
/// <summary>
/// These codes are held as strings, so any leading zeros are preserved as entered.
/// </summary>
private string? codiceinvioistat;
private string? codiceivatassasoggiorno;
/// <summary>
/// The three Twilio values are kept in ordinary string fields and go through the same change
/// notification as every other property.
/// </summary>
private string? twilioaccountsid;
private string? twilioauthtoken;
private string? twiliotelefono;

	public int Id
	{
	get => id; 
	set { 
		id = value;
		OnPropertyChanged(nameof(Id));
		} 
	}
	public string? Descrizione
	{
	get => descrizione; 
	set { 
		descrizione = value;
		OnPropertyChanged(nameof(Descrizione));
		} 
	}
	public string? TipoEsercizio
	{
	get => tipoesercizio; 
	set { 
		tipoesercizio = value;
		OnPropertyChanged(nameof(TipoEsercizio));
		} 
	}
	public string? Categoria
	{
	get => categoria; 
	set { 
		categoria = value;
		OnPropertyChanged(nameof(Categoria));
		} 
	}
	public short? IdAzienda
	{
	get => idazienda; 
	set { 
		idazienda = value;
		OnPropertyChanged(nameof(IdAzienda));
		} 
	}
	public int? IdAttivita
	{
	get => idattivita; 
	set { 
		idattivita = value;
		OnPropertyChanged(nameof(IdAttivita));
		} 
	}
	public string? ComuneSede
	{
	get => comunesede; 
	set { 
		comunesede = value;
		OnPropertyChanged(nameof(ComuneSede));
		} 
	}
	public int CodiceAzienda
	{
	get => codiceazienda; 
	set { 
		codiceazienda = value;
		OnPropertyChanged(nameof(CodiceAzienda));
		} 
	}
	public int CodiceAttivita
	{
	get => codiceattivita; 
	set { 
		codiceattivita = value;
		OnPropertyChanged(nameof(CodiceAttivita));
		} 
	}
	public string? ProvinciaSede
	{
	get => provinciasede; 
	set { 
		provinciasede = value;
		OnPropertyChanged(nameof(ProvinciaSede));
		} 
	}
	public string? CodiceInvioIstat
	{
	get => codiceinvioistat; 
	set { 
		codiceinvioistat = value;
		OnPropertyChanged(nameof(CodiceInvioIstat));
		} 
	}
	public string? CodiceIvaTassaSoggiorno
	{
	get => codiceivatassasoggiorno; 
	set { 
		codiceivatassasoggiorno = value;
		OnPropertyChanged(nameof(CodiceIvaTassaSoggiorno));
		} 
	}
	public string? TwilioAccountSid
	{
	get => twilioaccountsid; 
	set { 
		twilioaccountsid = value;
		OnPropertyChanged(nameof(TwilioAccountSid));
		} 
	}
	public string? TwilioAuthToken
	{
	get => twilioauthtoken; 
	set { 
		twilioauthtoken = value;
		OnPropertyChanged(nameof(TwilioAuthToken));
		} 
	}
	public string? TwilioTelefono
	{
	get => twiliotelefono; 
	set { 
		twiliotelefono = value;
		OnPropertyChanged(nameof(TwilioTelefono));
		} 
	}
}
}
