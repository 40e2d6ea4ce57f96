/*
 * Holds one row of monthly withholding and payment figures as bindable properties. Each setter
 * stores its value and then calls the inherited OnPropertyChanged with the property's own name.
 * The only computed member is NoteSospensioneCovid. On every read it builds a list of Tabelle
 * entries from the current Anno and MeseRiferimento. Set both of those before the list is bound or
 * read.
 */
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using Libreria;

namespace DichiarazioniAnnuali.Model;

public class Quadrost : ZENRELORModel
{
    private int id;
    private short idazienda;
    private int anno;
    private short meseriferimento;
    private int annoriferimento;
    private decimal? ritenuteoperate;
    private decimal? creditirecuperati;
    private decimal? importiscomputo;
    private decimal? versamentiineccesso;
    private decimal? creditiutilizzati;
    private decimal? importoversato;
    private decimal? interessi;
    private bool? swravvedimento;
    private string? note;
    private string? codicetributo;
    private bool? swtesoreria;
    private DateTime? dataversamento;
    private int? progressivo;
    private int? idestinto;
    private bool? swimportato;
    /// <summary>
    /// Assigned only by the NoteSospensioneCovid getter, which overwrites it on every read; no
    /// setter or other member writes it.
    /// </summary>
    private ObservableCollection<Tabelle>? notesospensionecovid;
    /// <summary>
    /// Kept separately from the list field above; the getter never reads or changes it.
    /// </summary>
    private string? notasospensionecovid;
    private decimal? importosospensionecovid;
    private bool? swsospensionecovid;

    /// <summary>
    /// This property is read-only and is rebuilt on each get. It raises no change notification of
    /// its own. Setting Anno or MeseRiferimento announces only that property's name, so a new list
    /// appears only when this property is read again.
    /// </summary>
    public ObservableCollection<Tabelle>? NoteSospensioneCovid
    {
        get
        {
            // Starting from null makes null the result for any year without a case below.
            ObservableCollection<Tabelle>? o = null;

            // Only 2020, 2021, 2022 and 2024 have cases. For example, Anno 2023 returns null.
            switch (Anno)
            {
                case 2020 :
                    // For 2020 the entries from GetTabelle(152) are loaded first and then narrowed
                    // to a fixed set of codes for the month.
                    o = GestioneTabelle.GestoreTabelle.GetTabelle(152);
                    // Months 1, 7, 8 and 9 end as null, because no else-if branch below matches
                    // them. A month outside 1 to 12, such as 0, also matches no branch; it keeps
                    // the whole table unfiltered.
                    if (MeseRiferimento == 1 || MeseRiferimento == 7 || MeseRiferimento == 8 || MeseRiferimento == 9) o = null;
                    // Each branch keeps a fixed set of Codice values. For example, month 4 keeps
                    // 3, 4, 6 and 9, and month 12 keeps 8 and 10. The branches for months 6, 10
                    // and 12 have no OrderBy, so they keep the order that GetTabelle returned.
                    if (MeseRiferimento == 2) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "1" || x.Codice == "2" || x.Codice == "3" || x.Codice == "4" || x.Codice == "5").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 3) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "1" || x.Codice == "2" || x.Codice == "3" || x.Codice == "4" || x.Codice == "5" || x.Codice == "6").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 4) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "3" || x.Codice == "4" || x.Codice == "6" || x.Codice == "9").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 5) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "4" || x.Codice == "6" || x.Codice == "9").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 6) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "4" || x.Codice == "9"));
                    else if (MeseRiferimento == 10) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "7"));
                    else if (MeseRiferimento == 11) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "7" || x.Codice == "8").OrderBy(x => x.Codice));
                    else if (MeseRiferimento == 12) o = new ObservableCollection<Tabelle>(o.Where(x => x.Codice == "8" || x.Codice == "10"));
                    break;
                case 2021 :
                case 2022 :
                    // 2021 and 2022 share one table, GetTabelle(158), and return it whole with no
                    // month filter.
                    o = GestioneTabelle.GestoreTabelle.GetTabelle(158);
                    break;
                case 2024 :
                    // 2024 does not read a table. It builds a new one-entry list with Codice "20"
                    // on every read, and that entry is the same for every month.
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

            // The field is written and then returned at once, so each read yields the list just
            // computed and never an earlier one.
            notesospensionecovid = o;

            return notesospensionecovid;
        }
    }

    public int Id
    {
        get => id;
        // There is no equality check, so this setter raises the notification even when the new
        // value equals the old one. Every setter in the class follows the same pattern.
        set
        {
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
    /// This amount and the six after it, up to Interessi, are nullable decimals with the same pair
    /// of attributes. Null and zero are distinct values here.
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? RitenuteOperate
    {
        get => ritenuteoperate;
        set
        {
            ritenuteoperate = value;

            OnPropertyChanged(nameof(RitenuteOperate));
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? CreditiRecuperati
    {
        get => creditirecuperati;
        set
        {
            creditirecuperati = value;

            OnPropertyChanged(nameof(CreditiRecuperati));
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
    public decimal? VersamentiInEccesso
    {
        get => versamentiineccesso;
        set
        {
            versamentiineccesso = value;

            OnPropertyChanged(nameof(VersamentiInEccesso));
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? CreditiUtilizzati
    {
        get => creditiutilizzati;
        set
        {
            creditiutilizzati = value;

            OnPropertyChanged(nameof(CreditiUtilizzati));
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

    public int? IdEstinto
    {
        get => idestinto;
        set
        {
            idestinto = value;

            OnPropertyChanged(nameof(IdEstinto));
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
    /// This value is stored without checking it against the codes that NoteSospensioneCovid offers
    /// for the current year and month.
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
    /// This flag is stored on its own; setting it does not change NotaSospensioneCovid or
    /// ImportoSospensioneCovid.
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
