/*
 * Holds the data shapes for registry management: entities, lookup tables, filters, selections and
 * a nested QR payload, mostly as plain property bags with no logic of their own. Classes derived
 * from ZENRELORModel come in two kinds. Anagraficadati770, AnagraficaSelezione,
 * SelezioniAnagrafiche and SelezioniAnagraficheDettaglio store values in private fields and call
 * OnPropertyChanged from every setter, so bound views refresh. The other derived classes use
 * auto-properties that raise nothing. Anagraficadati770 is the only class here that validates
 * itself, through IDataErrorInfo, and it writes the inherited IsValid flag as a side effect of
 * being queried.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Media;
using System.Xml.Serialization;
using Libreria;

namespace GestioneAnagrafica.Model;

/// <summary>
/// Derives from ZENRELORModel but uses only auto-properties, so no setter here raises a change
/// notification; a bound view sees new values only if the whole object is rebound or notified
/// elsewhere.
/// </summary>
public class Anagraficacorrente : ZENRELORModel
{
    public string? RagionprineVane { get; set; }
    public int? TipologiaIndirizzoLegale { get; set; }
    public string? IndirizzoLegale { get; set; }
    public string? NumeroCivicoLegale { get; set; }
    public string? ComuneLegale { get; set; }
    public string? LocalitaLegale { get; set; }
    public string? CapLegale { get; set; }
    public string? IndirizzoDomicilio { get; set; }
    public string? ComuneDomicilio { get; set; }
    /// <summary>
    /// Typed as a nullable int, while CapLegale is a string, so the two postal-code fields need
    /// different conversions when copied between each other.
    /// </summary>
    public int? CapDomicilio { get; set; }
    public string? Localita { get; set; }
    public string? Indirizzo { get; set; }
}

/// <summary>
/// Each of the fourteen setters assigns its field and then calls OnPropertyChanged with a literal
/// that matches the property name, even when the value is unchanged. Renaming a property therefore
/// also means editing its string, or bindings stop refreshing.
/// </summary>
public class Anagraficadati770 : ZENRELORModel, IDataErrorInfo
{
    /// <summary>
    /// Zero is the default of this non-nullable field, and the indexer below treats zero as
    /// missing, so a freshly created instance starts out invalid.
    /// </summary>
    private int idanagrafica;
    private decimal? ritenutaacconto;
    private decimal? baseimponibile;
    private string codicetributo;
    private string idcodiciiva;
    private decimal? contributocassaprevidenza;
    private decimal? enasarco;
    private string causalepagamento;
    private string codiciivaspeseanticipate;
    private decimal? baseimponibileenasarco;
    private string tipocassaprevidenza;
    private decimal? massimaleenasarco;
    private decimal? contributocassaprevidenza02;
    private string tipocassaprevidenza02;

    public int IdAnagrafica
    {
        get => idanagrafica;
        set
        {
            idanagrafica = value;
            OnPropertyChanged("IdAnagrafica");
        }
    }

    /// <summary>
    /// The setter does not check the CifreDecimali and CifreIntere arguments; any check against
    /// them has to happen wherever those attributes are read.
    /// </summary>
    [CifreDecimali(2), CifreIntere(2)]
    public decimal? RitenutaAcconto
    {
        get => ritenutaacconto;
        set
        {
            ritenutaacconto = value;
            OnPropertyChanged("RitenutaAcconto");
        }
    }

    [CifreDecimali(2), CifreIntere(3)]
    public decimal? BaseImponibile
    {
        get => baseimponibile;
        set
        {
            baseimponibile = value;
            OnPropertyChanged("BaseImponibile");
        }
    }

    /// <summary>
    /// The LunghezzaMax argument is metadata only; the setter stores strings of any length,
    /// including null.
    /// </summary>
    [LunghezzaMax(4)]
    public string CodiceTributo
    {
        get => codicetributo;
        set
        {
            codicetributo = value;
            OnPropertyChanged("CodiceTributo");
        }
    }

    [LunghezzaMax(10)]
    public string IdCodiciIva
    {
        get => idcodiciiva;
        set
        {
            idcodiciiva = value;
            OnPropertyChanged("IdCodiciIva");
        }
    }

    [CifreDecimali(2), CifreIntere(2)]
    public decimal? ContributoCassaPrevidenza
    {
        get => contributocassaprevidenza;
        set
        {
            contributocassaprevidenza = value;
            OnPropertyChanged("ContributoCassaPrevidenza");
        }
    }

    [CifreDecimali(2), CifreIntere(2)]
    public decimal? Enasarco
    {
        get => enasarco;
        set
        {
            enasarco = value;
            OnPropertyChanged("Enasarco");
        }
    }

    [LunghezzaMax(2)]
    public string CausalePagamento
    {
        get => causalepagamento;
        set
        {
            causalepagamento = value;
            OnPropertyChanged("CausalePagamento");
        }
    }

    [LunghezzaMax(10)]
    public string CodiciIvaSpeseAnticipate
    {
        get => codiciivaspeseanticipate;
        set
        {
            codiciivaspeseanticipate = value;
            OnPropertyChanged("CodiciIvaSpeseAnticipate");
        }
    }

    [CifreDecimali(2), CifreIntere(3)]
    public decimal? BaseImponibileEnasarco
    {
        get => baseimponibileenasarco;
        set
        {
            baseimponibileenasarco = value;
            OnPropertyChanged("BaseImponibileEnasarco");
        }
    }

    /// <summary>
    /// Unlike TipoCassaPrevidenza02, this property carries no LunghezzaMax attribute, so any length
    /// check driven by that attribute skips it.
    /// </summary>
    public string TipoCassaPrevidenza
    {
        get => tipocassaprevidenza;
        set
        {
            tipocassaprevidenza = value;
            OnPropertyChanged("TipoCassaPrevidenza");
        }
    }

    /// <summary>
    /// Its integer-digit argument is 5, the largest among these decimals; BaseImponibile and
    /// BaseImponibileEnasarco use 3, and the rest use 2.
    /// </summary>
    [CifreDecimali(2), CifreIntere(5)]
    public decimal? MassimaleEnasarco
    {
        get => massimaleenasarco;
        set
        {
            massimaleenasarco = value;
            OnPropertyChanged("MassimaleEnasarco");
        }
    }

    [CifreDecimali(2), CifreIntere(2)]
    public decimal? ContributoCassaPrevidenza02
    {
        get => contributocassaprevidenza02;
        set
        {
            contributocassaprevidenza02 = value;
            OnPropertyChanged("ContributoCassaPrevidenza02");
        }
    }

    [LunghezzaMax(4)]
    public string TipoCassaPrevidenza02
    {
        get => tipocassaprevidenza02;
        set
        {
            tipocassaprevidenza02 = value;
            OnPropertyChanged("TipoCassaPrevidenza02");
        }
    }

    /// <summary>
    /// Always null, so object-level validation never reports a message and only the per-column
    /// indexer supplies errors.
    /// </summary>
    public string Error => null;

    /// <summary>
    /// WPF bindings that validate data errors call this indexer once per bound column name. The
    /// result is a message for that column, or null when it has none.
    /// </summary>
    public string this[string columnName]
    {
        get
        {
            // Reset on every call, so IsValid reflects only the most recent query, and it is
            // recomputed from IdAnagrafica alone whichever column was asked for.
            IsValid = true;
            var requiredFieldError = "Campo obbligatorio";
            string result = null;
            // With IdAnagrafica 0, a query for "CodiceTributo" returns null but still leaves
            // IsValid false; only a query for "IdAnagrafica" returns "Campo obbligatorio". Any
            // non-zero value, negative ones included, passes.
            if (IdAnagrafica == 0)
            {
                IsValid = false;
                if (columnName == "IdAnagrafica") result = requiredFieldError;
            }

            return result;
        }
    }
}

/// <summary>
/// Lookup row without change notification. Besides municipality data it also carries nation-style
/// fields such as the ISO codes, the Intra code, the VAT number length and the continent.
/// </summary>
public class Comuni
{
    public string? CodiceCatastale { get; set; }
    public string? Descrizione { get; set; }
    public short IdProvincia { get; set; }
    public string? Provincia { get; set; }
    public string? CodiceAuto { get; set; }
    public short IdRegione { get; set; }
    public string? Regione { get; set; }
    public int Cap { get; set; }
    public short CodiceIstat { get; set; }
    public short ZonaTariffaria { get; set; }
    public string? CodiceIso2 { get; set; }
    public string? CodiceIso3 { get; set; }
    public short CodiceErario { get; set; }
    public string? CodiceIntra { get; set; }
    public short LunghezzaPartitaIva { get; set; }
    public short CodiceNazioneEpt { get; set; }
    public bool swBlackList { get; set; }
    public int CodiceDmag { get; set; }
    public string? TipoAggiornamento { get; set; }
    public string? SiglaNazione { get; set; }
    public byte? Continente { get; set; }
}

/// <summary>
/// Lookup row whose IdRegione field holds a value of the same short type as Regioni.Id.
/// </summary>
public class Province
{
    public short Id { get; set; }
    public string? Descrizione { get; set; }
    public short IdRegione { get; set; }
    public string? CodiceAuto { get; set; }
    public short CodiceIstat { get; set; }
}

public class Regioni
{
    public short Id { get; set; }
    public string? Descrizione { get; set; }
    public short CodiceErario { get; set; }
    public short CodiceIstat { get; set; }
}

/// <summary>
/// Auto-properties only, so the ZENRELORModel base raises no notifications for these values.
/// CodiceSia is the one reference-type member declared non-nullable.
/// </summary>
public class Aziende : ZENRELORModel
{
    public int Id { get; set; }
    public int IdAnagrafica { get; set; }

    public short Codice { get; set; }
    public string? RagionprineVane { get; set; }
    public string? CodiceFiscale { get; set; }
    public string? PartitaIva { get; set; }
    public string? DescrizioneInterna { get; set; }
    public int? EsercizioCorrente { get; set; }
    public int? StrutturaBilancio { get; set; }
    public DateTime? DataInizioAttivita { get; set; }
    public DateTime? DataFineAttivita { get; set; }
    public string CodiceSia { get; set; }
    public int? IdStudio { get; set; }
    public bool? IrregolaritaContributiva { get; set; }
    public string? EmailFiscalista { get; set; }
    public bool? swEsclusioneDecontribuzioneSUD { get; set; }
    public bool? swPassaggioCentroPaghe { get; set; }
}

/// <summary>
/// Codice is a byte, so it holds only 0 to 255.
/// </summary>
public class Sedi
{
    public int Id { get; set; }
    public byte Codice { get; set; }
    public string? Descrizione { get; set; }
    public int IdAnagrafica { get; set; }
}

/// <summary>
/// IdSede is nullable, so an Attivita row can exist with no Sedi value assigned.
/// </summary>
public class Attivita
{
    public int Id { get; set; }
    public byte Codice { get; set; }
    public string? Descrizione { get; set; }
    public int? IdSede { get; set; }
}

/// <summary>
/// Marked Serializable, so formatters that serialize fields also write the private nomecompleto
/// cache, which holds whatever the last NomeCompleto read produced.
/// </summary>
[Serializable]
public class Referenti
{
    private string nomecompleto;

    public int Id { get; set; }
    public int IdAnagrafica { get; set; }
    public int IdReferente { get; set; }
    public bool? swReferenteScaricoMerce { get; set; }
    public bool? swAbilitato { get; set; }
    public string Cognome { get; set; }
    public string? Nome { get; set; }

    /// <summary>
    /// Read-only and recomputed on every get. With Cognome "Rossi" and Nome "Mario" it gives "Rossi
    /// Mario"; with Nome null or empty it gives "Rossi"; with Cognome null and Nome "Mario" it
    /// gives " Mario", because C# concatenation treats null as empty.
    /// </summary>
    public string? NomeCompleto
    {
        get
        {
            // Overwriting the field first keeps a value from an earlier read from being carried
            // into this one.
            nomecompleto = Cognome;
            if (!string.IsNullOrEmpty(Nome)) nomecompleto += " " + Nome;
            return nomecompleto;
        }
    }

    public string? Telefono { get; set; }
    public string? Cellulare { get; set; }
    public string? Email { get; set; }
    public string? Annotazioni { get; set; }
    public string? CodiceFiscale { get; set; }
}

/// <summary>
/// Wide flat row that mixes master data, invoicing switches, the hotel fields prefixed htl and
/// withholding-tax values. Its withholding-tax fields share their names with the Anagraficadati770
/// properties but are plain nullable auto-properties that carry no attributes.
/// </summary>
public class ClientiFornitori
{
    public int Id { get; set; }
    public int IdAnagrafica { get; set; }
    public string RagionprineVane { get; set; }
    public int Codice { get; set; }
    public string? RicercaBreve { get; set; }
    public string? CodiceFiscale { get; set; }
    public string? PartitaIva { get; set; }
    public string? DescrizioneInterna { get; set; }
    public string? Localita { get; set; }
    public string? Indirizzo { get; set; }
    public int? IdSettoreAttivita { get; set; }
    /// <summary>
    /// These three flags are non-nullable bools and default to false, unlike most sw flags in this
    /// class, which are nullable and can also be left unset.
    /// </summary>
    public bool swCentroCostoCliente { get; set; }
    public bool swCentroCostoFornitore { get; set; }
    public bool swCentroCostoSocio { get; set; }
    public string? TipoBlackList { get; set; }
    public string CondizionePagamento { get; set; }
    public string? Telefono { get; set; }
    public string? Nazione { get; set; }
    public short? IdRegione { get; set; }
    public short? IdProvincia { get; set; }
    public string? Zona { get; set; }
    public string? Email { get; set; }
    public int? htlTipoCliente { get; set; }
    public int? htlTipoRapporto { get; set; }
    public string htlColoreTableau { get; set; }
    public bool? htlswTassaSoggiorno { get; set; }
    public int? htlCanale { get; set; }
    public bool? swSchedaRiepilogativa { get; set; }
    public bool? swSpesometro { get; set; }
    public bool? swSplitPayment { get; set; }
    public bool? swStampaCodiceCatalogo { get; set; }
    public bool? swInvioDocumentiPdf { get; set; }
    public DateTime? DataFineUtilizzo { get; set; }
    public int? IdCliforAccorpaStames { get; set; }
    public int? GiornoSettimanaChiusura { get; set; }
    public int? GiornoSettimanaChiusura2 { get; set; }
    public bool? swInvioDatiFatture { get; set; }
    public bool? swRaggruppamentoEffetti { get; set; }
    public string IndirizzoEmailInvioDocumenti { get; set; }
    public int? IdClienteContabilizzazioneFatture { get; set; }
    public int? IdClienteFatturaGiroTre { get; set; }
    public string FECodiceUfficioPA { get; set; }
    public int? IdRappresentanteFiscale { get; set; }
    public string Iban { get; set; }
    public bool? swRichiestaInformazioniPA { get; set; }
    public bool swControllo { get; set; }

    public decimal? RitenutaAcconto { get; set; }
    public decimal? BaseImponibile { get; set; }
    public string? CodiceTributo { get; set; }
    public string? IdCodiciIva { get; set; }
    public decimal? ContributoCassaPrevidenza { get; set; }
    public decimal? Enasarco { get; set; }
    public string? CausalePagamento { get; set; }
    public string? CodiciIvaSpeseAnticipate { get; set; }
    public decimal? BaseImponibileEnasarco { get; set; }
    public int? GiorniUltimaConsegna { get; set; }
    public int? IdListinoVendita { get; set; }
    public string EsenzioneIva { get; set; }
    public bool? swCalcoloSpeseFattura { get; set; }
    public bool? swRaggruppamentoDDT { get; set; }
    public bool? swRaggruppamentoOrdini { get; set; }
    public bool? swRaggruppamentoDestinazioni { get; set; }
    public byte? NumeroCopieFatture { get; set; }

    /// <summary>
    /// A WPF Brush held on a data object. Unless it is frozen, it can be used only on the thread
    /// that created it.
    /// </summary>
    public Brush? ColoreFineUtilizzoBack { get; set; }
}

/// <summary>
/// Carries both display strings (Produttore, GruppoMerce) and their numeric ids. Nothing here keeps
/// the two in step, so whoever fills the object must set both.
/// </summary>
public class Articoli
{
    public int Id { get; set; }
    public string Codice { get; set; }
    public string Produttore { get; set; }
    public string Descrizione { get; set; }
    public string GruppoMerce { get; set; }

    public int IdProduttore { get; set; }
    public int IdGruppoMerce { get; set; }
}

public class Produttori
{
    public int Id { get; set; }
    public string Codice { get; set; }
    public string Descrizione { get; set; }
}

public class GruppiMerce
{
    public int Id { get; set; }
    public string Descrizione { get; set; }
    /// <summary>
    /// Nullable parent id, so groups can nest, with null for a group that has no parent.
    /// </summary>
    public int? IdParent { get; set; }
}

public class Banche
{
    public int Abi { get; set; }
    public string Descrizione { get; set; }
    public string Stato { get; set; }
    public int Sostituto { get; set; }
}

/// <summary>
/// Holds Abi both as its own field and inside Banca; the class does not keep the two values equal.
/// </summary>
public class Filiali
{
    public int Id { get; set; }
    public int Abi { get; set; }
    public int Cab { get; set; }
    public string Filiale { get; set; }
    public string Indirizzo { get; set; }
    public string Localita { get; set; }
    public int Cap { get; set; }
    public string Provincia { get; set; }
    public string Stato { get; set; }
    public Banche Banca { get; set; }
}

public class Zone
{
    public string Codice { get; set; }
    public string Descrizione { get; set; }
}

/// <summary>
/// IdAziende is a short, while Aziende.Id is an int, so comparing the two needs a widening
/// conversion.
/// </summary>
public class Agenti
{
    public int Id { get; set; }
    public short IdAziende { get; set; }
    public int IdClifor { get; set; }
    public string TipoAgente { get; set; }
    public string CalcoloProvvigioni { get; set; }
    /// <summary>
    /// Nullable and not filled by this class; it stays null until the code that loads it assigns an
    /// instance.
    /// </summary>
    public ClientiFornitori? Fornitore { get; set; }
    /// <summary>
    /// Replacing this collection raises no notification, because Agenti has only auto-properties;
    /// only changes inside an existing ObservableCollection are observable.
    /// </summary>
    public ObservableCollection<Agenticlifor>? Listaclienti { get; set; }
}

public class Agenticlifor
{
    public int Id { get; set; }
    public int IdAgenti { get; set; }
    public int IdClifor { get; set; }
    /// <summary>
    /// Nullable, so an Agenticlifor row can carry no IdDestinazione value.
    /// </summary>
    public int? IdDestinazione { get; set; }
}

public class Settoriattivita
{
    public short Id { get; set; }
    public string? Codice { get; set; }
    public string? Descrizione { get; set; }
    public int? ContoCliente { get; set; }
    public int? ContoFornitore { get; set; }
    public int? ContoSocio { get; set; }
    public bool? swPredefinito { get; set; }
}

/// <summary>
/// Every criterion is nullable, so each one can be left unset independently of the others.
/// </summary>
public class FiltroClientiFornitori
{
    public string? Zona { get; set; }
    public string? Nazione { get; set; }
    public short? IdRegione { get; set; }
    public short? IdProvincia { get; set; }
    public int? IdSettoreAttivita { get; set; }
    public int? IdAgente { get; set; }
}

/// <summary>
/// Flat row for printing. It extends ZENRELORModel but raises no notifications.
/// </summary>
public class AnagraficaStampe : ZENRELORModel
{
    public int Id { get; set; }
    public string? RagionprineVane { get; set; }
    public string? CodiceFiscale { get; set; }
    public string? PartitaIva { get; set; }
    public string? DescrizioneInterna { get; set; }
    public string? Indirizzo { get; set; }
    public string? Localita { get; set; }
    public string? Citta { get; set; }
    public int? Cap { get; set; }
    public string? Provincia { get; set; }
    public string? CodiceISO2 { get; set; }
}

/// <summary>
/// Each password setting is a nullable byte, so values range from 0 to 255 or are left unset.
/// </summary>
public class Dgprocedura
{
    public int Id { get; set; }
    public byte? LunghezzaMinimaPassword { get; set; }
    public byte? PasswordLettereMaiuscole { get; set; }
    public byte? PasswordLettereMinuscole { get; set; }
    public byte? PasswordNumeri { get; set; }
    public byte? PasswordCaratteriSpeciali { get; set; }
    public byte? PasswordMinimoRegole { get; set; }
}

/// <summary>
/// Unlike most classes here, Id is a string rather than a number.
/// </summary>
public class Accessi
{
    public string Id { get; set; }
    public string? PercorsoCopie { get; set; }
    public int? IdDepositoPredefinito { get; set; }
    public string? DocumentoVenditaBanco { get; set; }
    public string? DocumentoVenditaBancoFt { get; set; }
    public bool? swTastiera { get; set; }
    public int? LicenzaUso { get; set; }
}

public class Lingue
{
    public int Id { get; set; }
    public string Codice { get; set; }
    public string Descrizione { get; set; }
}

/// <summary>
/// Root of a nested object graph: anag contains domFisc, and SDI sits beside anag. Member names are
/// lowercase and are used exactly as declared.
/// </summary>
public class anagQrCode
{
    public anag anag { get; set; }
    /// <summary>
    /// This is held as a string rather than DateTime, so bridator text is serialized exactly as assigned
    /// and no date formatting is applied here.
    /// </summary>
    public string dtGenQr { get; set; }
    public SDI SDI { get; set; }
}

public class anag
{
    public string naz { get; set; }
    public string cf { get; set; }
    public string piva { get; set; }
    public string denom { get; set; }
    /// <summary>
    /// naz appears both here and inside domFisc, as two independent fields.
    /// </summary>
    public domFisc domFisc { get; set; }
}

public class domFisc
{
    public string prov { get; set; }
    public string cap { get; set; }
    public string com { get; set; }
    public string ind { get; set; }
    public string naz { get; set; }
}

/// <summary>
/// Both values are plain strings with no checks, so either can be null.
/// </summary>
public class SDI
{
    public string cod { get; set; }
    public string pec { get; set; }
}

/// <summary>
/// Minimal notifying row used as the entry type inside SelezioniAnagraficheDettaglio; each of its
/// three setters raises OnPropertyChanged with its own name.
/// </summary>
public class AnagraficaSelezione : ZENRELORModel
{
    private int codice;
    private int id;
    private string ragionprinevane;

    public int Id
    {
        get => id;
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }

    public int Codice
    {
        get => codice;
        set
        {
            codice = value;
            OnPropertyChanged("Codice");
        }
    }

    public string RagionprineVane
    {
        get => ragionprinevane;
        set
        {
            ragionprinevane = value;
            OnPropertyChanged("RagionprineVane");
        }
    }
}

/// <summary>
/// Selection header. IdAnagrafica is nullable here, unlike in Anagraficadati770, and the dettaglio
/// collection starts as null until it is assigned.
/// </summary>
public class SelezioniAnagrafiche : ZENRELORModel
{
    private int id;
    private int? idanagrafica;
    private int idselezionianagrafiche;
    private string descrizione;
    private ObservableCollection<SelezioniAnagraficheDettaglio> selezionianagrafichedettaglio;
    private bool? swtutte;

    public int Id
    {
        get => id;
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }

    public string Descrizione
    {
        get => descrizione;
        set
        {
            descrizione = value;
            OnPropertyChanged("Descrizione");
        }
    }

    public int IdSelezioniAnagrafiche
    {
        get => idselezionianagrafiche;
        set
        {
            idselezionianagrafiche = value;
            OnPropertyChanged("IdSelezioniAnagrafiche");
        }
    }

    public int? IdAnagrafica
    {
        get => idanagrafica;
        set
        {
            idanagrafica = value;
            OnPropertyChanged("IdAnagrafica");
        }
    }

    public bool? swTutte
    {
        get => swtutte;
        set
        {
            swtutte = value;
            OnPropertyChanged("swTutte");
        }
    }

    /// <summary>
    /// The setter notifies only when the collection is replaced; adding or removing rows is
    /// reported by the ObservableCollection's own CollectionChanged event.
    /// </summary>
    public ObservableCollection<SelezioniAnagraficheDettaglio> SelezioniAnagraficheDettaglio
    {
        get => selezionianagrafichedettaglio;
        set
        {
            selezionianagrafichedettaglio = value;
            OnPropertyChanged("SelezioniAnagraficheDettaglio");
        }
    }
}

/// <summary>
/// Holds a reference to an AnagraficaSelezione, so edits made through that reference raise its own
/// notifications, not this object's; only assigning a new reference raises "AnagraficaSelezione"
/// here.
/// </summary>
public class SelezioniAnagraficheDettaglio : ZENRELORModel
{
    private AnagraficaSelezione anagraficaselezione;
    private int id;

    public int Id
    {
        get => id;
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }

    public AnagraficaSelezione AnagraficaSelezione
    {
        get => anagraficaselezione;
        set
        {
            anagraficaselezione = value;
            OnPropertyChanged("AnagraficaSelezione");
        }
    }
}
