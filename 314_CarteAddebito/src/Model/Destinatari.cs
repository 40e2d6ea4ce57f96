/*
 * Holds one Destinatari record as a bindable model, with room, contact, stay dates and
 * TassaSoggiorno data. Each setter stores its field and then calls the inherited
 * OnPropertyChanged. The TassaSoggiorno figures are linked: setting TassaSoggiornoDovuta
 * recomputes TassaSoggiornoResidua through FunzioniNumeriche.SottraiValore from the new due value
 * and the current TassaSoggiornoEffettuata. Setting TassaSoggiornoEffettuata recomputes nothing,
 * so it must be assigned before TassaSoggiornoDovuta for the residual to reflect both values.
 */
using System;
using System.ComponentModel.DataAnnotations;
using Libreria;

namespace CarteAddebito.Model
{
public class Destinatari : ZENRELORModel
{
private int id;
private string? codice;
private int? idcamera;
private string? camera;
private string? descrizione;
private int? idanagrafica;
private string? indirizzoemail;
private string? numerocellulare;
private string? arrangiamento;
private int idstruttura;
private int idprenotazione;
private bool swcontiseparati;
/// <summary>
/// These non-nullable dates default to DateTime.MinValue until assigned, and their setters accept
/// any pair of values.
/// </summary>
private DateTime dataarrivo;
private DateTime datapartenza;
private bool swtassasoggiornoperconto;
private bool swtassasoggiornocapogruppo;
private string? esenzionetassasoggiorno;
private DateTime? decorrenzaesenzionetassasoggiorno;
/// <summary>
/// These amounts are nullable, so an absent amount reaches SottraiValore as null rather than as
/// zero.
/// </summary>
private decimal? tassasoggiornoeffettuata;
private decimal? tassasoggiornodovuta;
private decimal? tassasoggiornoresidua;
private bool swescludiproduzione;
private bool? swbloccoaddebiti;
	public int Id
	{
	get => id; 
	set { 
		id = value;
		OnPropertyChanged(nameof(Id));
		} 
	}
	public string ?Codice
	{
	get => codice; 
	set { 
		codice = value;
		OnPropertyChanged(nameof(Codice));
		} 
	}
	public int? IdCamera
	{
	get => idcamera; 
	set { 
		idcamera = value;
		OnPropertyChanged(nameof(IdCamera));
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
	public string? Descrizione
	{
	get => descrizione; 
	set { 
		descrizione = value;
		OnPropertyChanged(nameof(Descrizione));
		} 
	}
	public int? IdAnagrafica
	{
	get => idanagrafica; 
	set { 
		idanagrafica = value;
		OnPropertyChanged(nameof(IdAnagrafica));
		} 
	}
    public string? IndirizzoEmail
    {
        get => indirizzoemail;
        set
        {
            indirizzoemail = value;
            OnPropertyChanged(nameof(IndirizzoEmail));
        }
    }
    public string? NumeroCellulare
    {
        get => numerocellulare;
        set
        {
            numerocellulare = value;
            OnPropertyChanged(nameof(NumeroCellulare));
        }
    }
    public string? Arrangiamento
    {
        get => arrangiamento;
        set
        {
            arrangiamento = value;
            // The notification uses a string literal rather than nameof, so renaming the property
            // would leave it raised under the old name.
            OnPropertyChanged("Arrangiamento");
        }
    }

    public int IdStruttura
	{
	get => idstruttura; 
	set { 
		idstruttura = value;
		OnPropertyChanged(nameof(IdStruttura));
		} 
	}
	public int IdPrenotazione
	{
	get => idprenotazione; 
	set { 
		idprenotazione = value;
		OnPropertyChanged(nameof(IdPrenotazione));
		} 
	}
	public bool swContiSeparati
	{
	get => swcontiseparati; 
	set { 
		swcontiseparati = value;
		OnPropertyChanged(nameof(swContiSeparati));
		} 
	}
	public DateTime DataArrivo
	{
	get => dataarrivo; 
	set { 
		dataarrivo = value;
		OnPropertyChanged(nameof(DataArrivo));
		} 
	}
	public DateTime DataPartenza
	{
	get => datapartenza; 
	set { 
		datapartenza = value;
		OnPropertyChanged(nameof(DataPartenza));
		} 
	}
	public bool swTassaSoggiornoPerConto
	{
	get => swtassasoggiornoperconto; 
	set { 
		swtassasoggiornoperconto = value;
		OnPropertyChanged(nameof(swTassaSoggiornoPerConto));
		} 
	}
	public bool swTassaSoggiornoCapogruppo
	{
	get => swtassasoggiornocapogruppo; 
	set { 
		swtassasoggiornocapogruppo = value;
		OnPropertyChanged(nameof(swTassaSoggiornoCapogruppo));
		} 
	}
    public string? EsenzioneTassaSoggiorno
    {
        get => esenzionetassasoggiorno;
        set
        {
            esenzionetassasoggiorno = value;
            OnPropertyChanged(nameof(EsenzioneTassaSoggiorno));
        }
    }
    public DateTime? DecorrenzaEsenzioneTassaSoggiorno
    {
        get => decorrenzaesenzionetassasoggiorno;
        set
        {
            decorrenzaesenzionetassasoggiorno = value;
            OnPropertyChanged(nameof(DecorrenzaEsenzioneTassaSoggiorno));
        }
    }

    /// <summary>
    /// Storing this amount does not touch TassaSoggiornoResidua. The residual only catches up the
    /// next time TassaSoggiornoDovuta is set.
    /// </summary>
    public decimal? TassaSoggiornoEffettuata
    {
        get => tassasoggiornoeffettuata;
        set
        {
            tassasoggiornoeffettuata = value;
            OnPropertyChanged(nameof(TassaSoggiornoEffettuata));
        }
    }
    /// <summary>
    /// The recomputation reads TassaSoggiornoDovuta after the field has been stored, so it uses the
    /// new value together with whatever TassaSoggiornoEffettuata holds at that moment.
    /// </summary>
    public decimal? TassaSoggiornoDovuta
    {
        get => tassasoggiornodovuta;
        set
        {
            tassasoggiornodovuta = value;
            // The result goes through the TassaSoggiornoResidua setter, so bridator change event fires
            // before the one for TassaSoggiornoDovuta.
            TassaSoggiornoResidua = FunzioniNumeriche.SottraiValore(TassaSoggiornoDovuta, TassaSoggiornoEffettuata);
            OnPropertyChanged(nameof(TassaSoggiornoDovuta));
        }
    }
    /// <summary>
    /// This is publicly settable, but a value assigned directly here is kept only until
    /// TassaSoggiornoDovuta is next set and overwrites it.
    /// </summary>
    public decimal? TassaSoggiornoResidua
    {
        get => tassasoggiornoresidua;
        set
        {
            tassasoggiornoresidua = value;
            OnPropertyChanged(nameof(TassaSoggiornoResidua));
        }
    }

    public bool swEscludiProduzione
    {
        get => swescludiproduzione;
        set
        {
            swescludiproduzione = value;
            OnPropertyChanged(nameof(swEscludiProduzione));
        }
    }
    /// <summary>
    /// This is an auto-property without change notification, unlike the other members.
    /// </summary>
    public bool swFullCredit { get; set; }
    /// <summary>
    /// The backing field is swbloccoaddebiti, but the notification carries the property name
    /// swBloccoCarteAddebito.
    /// </summary>
    public bool? swBloccoCarteAddebito
    {
        get => swbloccoaddebiti;
        set
        {
            swbloccoaddebiti = value;
            OnPropertyChanged(nameof(swBloccoCarteAddebito));
        }
    }
}
}
