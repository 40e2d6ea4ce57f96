/*
 * Stores one row of monthly figures using the same store-then-notify setters as Quadrost. Its
 * amount properties differ: TrattenuteEffettutate, VersamentiEccesso and CreditiScomputo.
 * IdEstinto sits earlier among the fields. NoteSospensioneCovid is again rebuilt from Anno and
 * MeseRiferimento on every read, so both must be set before the list is read. For 2021, 2022 and
 * 2024 it returns exactly what Quadrost returns; only the 2020 month filters differ.
 */
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using Libreria;

namespace DichiarazioniAnnuali.Model;

/// <summary>
/// The regional or municipal surcharge counterpart of Quadrost. Bridator note codes by month are
/// different, and it carries a region code.
/// </summary>
public class Quadrost2 : ZENRELORModel
{
    private int id;
    private short idazienda;
    private int anno;
    private int? idestinto;
    private short meseriferimento;
    private int annoriferimento;
    private decimal? trattenuteeffettutate;
    private decimal? importiscomputo;
    private decimal? versamentieccesso;
    private decimal? creditiscomputo;
    private decimal? importoversato;
    private decimal? interessi;
    private bool? swravvedimento;
    private string? note;
    private string? codicetributo;
    private bool? swtesoreria;
    private string? codiceregione;
    private DateTime? dataversamento;
    private int? progressivo;
    private bool? swimportato;
    /// <summary>
    /// Written only by the NoteSospensioneCovid getter, once on every read.
    /// </summary>
    private ObservableCollection<Tabelle>? notesospensionecovid;
    private string? notasospensionecovid;
    private decimal? importosospensionecovid;
    private bool? swsospensionecovid;

    /// <summary>
    /// This property is read-only and raises no notification. A change to Anno or MeseRiferimento
    /// shows up only on the next read of this property.
    /// </summary>
    public ObservableCollection<Tabelle>? NoteSospensioneCovid
    {
        get
        {
            ObservableCollection<Tabelle>? o = null;

            // Years without a case, such as 2023, leave o as null and return null.
            switch (Anno)
            {
                case 2020 :
                    // 2020 starts from the full GetTabelle(152) list and then filters it by month.
                    o = GestioneTabelle.GestoreTabelle.GetTabelle(152);
                    // Months 1 and 6 through 9 end as null. Month 6 differs from Quadrost, where
                    // it keeps codes 4 and 9. Month 0 or 13 matches no branch below and returns
                    // the whole table.
                    if (MeseRiferimento == 1 || MeseRiferimento == 6 || MeseRiferimento == 7 || MeseRiferimento == 8 || MeseRiferimento == 9) o = null;
                    // Codice is sorted as text, so month 2 yields "11", "12", "5" in that order,
                    // because '1' sorts before '5'. In the same way, months 4 and 5 both keep "12"
                    // ahead of "6".
                    if (MeseRiferimento == 2) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "5" || x.Codice == "11" || x.Codice == "12").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 3) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "5" || x.Codice == "6" || x.Codice == "11" || x.Codice == "12").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 4) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "6" || x.Codice == "12").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 5) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "6" || x.Codice == "12").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 10) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "7"));
                    else if (MeseRiferimento == 11) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "7" || x.Codice == "8").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 12) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "8").OrderBy(x => x.Codice));
                    break;
                case 2021 :
                case 2022 :
                    // 2021 and 2022 return GetTabelle(158) whole, with no month filter.
                    o = GestioneTabelle.GestoreTabelle.GetTabelle(158);
                    break;
                case 2024 :
                    // 2024 builds a new one-entry list with Codice "20" on every read, whatever
                    // the month.
                    o = new ObservableCollection<Tabelle>()
                    {
                        new()
                        {
                            Codice = "20",
                            Descrizione = "Se il sostituto di imposta si è avvalso di una o più disposizione di sospensione dei versamenti, emanate a seguito dell’emergenza sanitaria da COVID-19, e ha già indicato le somme versate nei modelli 770 relativi ad anni di imposta precedenti, utilizzando nel punto 15 i codici 5, 6, 7, 8, 11, 12, 14 e 15. In tal caso, devono essere compilati esclusivamente il punto 7 (indicando le rate versate nel 2024 in forma aggregata, senza alcuna distinzione relativa alle diverse tipologie di sospensione), il punto 11 e il punto 16 (indicando il totale dell’importo dei versamenti sospesi alla data del 1° gennaio 2025)."
                        }
                    };
                    break;
            }

            // The returned value is always the list just computed, never a cached one.
            notesospensionecovid = o;

            return notesospensionecovid;
        }
    }

    public int Id
    {
        get => id;
        set
        {
            // There is no equality check, so this setter notifies even when the value is
            // unchanged. All setters in the class behave the same way.
            id = value;

            OnPropertyChanged(nameof(Id));
        }
    }

    public short IdAzienda
    {
        get => idazienda;
        set
        {
            idazienda = value;

            OnPropertyChanged(nameof(IdAzienda));
        }
    }

    public int Anno
    {
        get => anno;
        set
        {
            anno = value;

            OnPropertyChanged(nameof(Anno));
        }
    }

    public int? IdEstinto
    {
        get => idestinto;
        set
        {
            idestinto = value;

            OnPropertyChanged(nameof(IdEstinto));
        }
    }

    public short MeseRiferimento
    {
        get => meseriferimento;
        set
        {
            meseriferimento = value;

            OnPropertyChanged(nameof(MeseRiferimento));
        }
    }

    public int AnnoRiferimento
    {
        get => annoriferimento;
        set
        {
            annoriferimento = value;

            OnPropertyChanged(nameof(AnnoRiferimento));
        }
    }

    /// <summary>
    /// This amount and the five after it, up to Interessi, are nullable decimals with the same
    /// attribute pair, so null stays distinct from zero.
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? TrattenuteEffettutate
    {
        get => trattenuteeffettutate;
        set
        {
            trattenuteeffettutate = value;

            OnPropertyChanged(nameof(TrattenuteEffettutate));
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? ImportiScomputo
    {
        get => importiscomputo;
        set
        {
            importiscomputo = value;

            OnPropertyChanged(nameof(ImportiScomputo));
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? VersamentiEccesso
    {
        get => versamentieccesso;
        set
        {
            versamentieccesso = value;

            OnPropertyChanged(nameof(VersamentiEccesso));
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? CreditiScomputo
    {
        get => creditiscomputo;
        set
        {
            creditiscomputo = value;

            OnPropertyChanged(nameof(CreditiScomputo));
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? ImportoVersato
    {
        get => importoversato;
        set
        {
            importoversato = value;

            OnPropertyChanged(nameof(ImportoVersato));
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? Interessi
    {
        get => interessi;
        set
        {
            interessi = value;

            OnPropertyChanged(nameof(Interessi));
        }
    }

    /// <summary>
    /// The sw flags are nullable bools, so null is a third state apart from true and false.
    /// </summary>
    public bool? swRavvedimento
    {
        get => swravvedimento;
        set
        {
            swravvedimento = value;

            OnPropertyChanged(nameof(swRavvedimento));
        }
    }

    [LunghezzaMax(8)]
    public string? Note
    {
        get => note;
        set
        {
            note = value;

            OnPropertyChanged(nameof(Note));
        }
    }

    [LunghezzaMax(4)]
    public string? CodiceTributo
    {
        get => codicetributo;
        set
        {
            codicetributo = value;

            OnPropertyChanged(nameof(CodiceTributo));
        }
    }

    public bool? swTesoreria
    {
        get => swtesoreria;
        set
        {
            swtesoreria = value;

            OnPropertyChanged(nameof(swTesoreria));
        }
    }

    /// <summary>
    /// CodiceRegione has no counterpart in Quadrost.
    /// </summary>
    [LunghezzaMax(2)]
    public string? CodiceRegione
    {
        get => codiceregione;
        set
        {
            codiceregione = value;

            OnPropertyChanged(nameof(CodiceRegione));
        }
    }

    public DateTime? DataVersamento
    {
        get => dataversamento;
        set
        {
            dataversamento = value;

            OnPropertyChanged(nameof(DataVersamento));
        }
    }

    public int? Progressivo
    {
        get => progressivo;
        set
        {
            progressivo = value;

            OnPropertyChanged(nameof(Progressivo));
        }
    }

    public bool? swImportato
    {
        get => swimportato;
        set
        {
            swimportato = value;

            OnPropertyChanged(nameof(swImportato));
        }
    }

    /// <summary>
    /// This value is stored without checking that it appears among the codes that
    /// NoteSospensioneCovid offers.
    /// </summary>
    public string? NotaSospensioneCovid
    {
        get => notasospensionecovid;
        set
        {
            notasospensionecovid = value;

            OnPropertyChanged(nameof(NotaSospensioneCovid));
        }
    }

    public decimal? ImportoSospensioneCovid
    {
        get => importosospensionecovid;
        set
        {
            importosospensionecovid = value;

            OnPropertyChanged(nameof(ImportoSospensioneCovid));
        }
    }

    /// <summary>
    /// This flag is stored on its own; setting it does not change the note or amount properties
    /// that sit beside it.
    /// </summary>
    public bool? swSospensioneCovid
    {
        get => swsospensionecovid;
        set
        {
            swsospensionecovid = value;

            OnPropertyChanged(nameof(swSospensioneCovid));
        }
    }
}
