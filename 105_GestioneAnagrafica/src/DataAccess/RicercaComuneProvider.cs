/*
 * Loads municipality, foreign-state, province, region and language reference data from
 * LibreriaFilesContext into static observable collections, and builds fixed-width code strings
 * from them. CaricaComuni is the main loader. It reads provinces, regions and languages through
 * the Get helpers, joins each comune row to its province and region in memory, and then replaces
 * every static list, including ListaComuniPS built by CaricaComuniPS. Only GetComuni loads on
 * demand when ListaComuni is null. GetNazioni, GetComune, FormaCodiceComune and FormaCodiceStato
 * read the static lists directly, so they depend on CaricaComuni having run.
 */
namespace GestioneAnagrafica.DataAccess;

using GestioneAnagrafica.Model;
using System.Collections.ObjectModel;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.GestioneTabelle;

/// <summary>
/// The static properties are shared state for the whole process. CaricaComuni replaces each of them
/// with a new collection on every call rather than refilling the old one.
/// </summary>
public static class RicercaComuneProvider {
    /// <summary>
    /// ListaComuniNascita keeps every entry except Z000, whatever its TipoAggiornamento.
    /// ListaComuni keeps only entries whose TipoAggiornamento is null or empty. Both are sorted by
    /// Descrizione.
    /// </summary>
    public static ObservableCollection<Comuni> ListaComuniNascita { get; set; }
    public static ObservableCollection<Comuni> ListaComuni { get; set; }
    public static ObservableCollection<Comuni> ListaComuniPS { get; set; }
    public static ObservableCollection<Province> ListaProvince { get; set; }
    public static ObservableCollection<Regioni> ListaRegioni { get; set; }
    public static ObservableCollection<Tabelle> ListaDenominazioneUrbanistica { get; set; }
    public static ObservableCollection<Lingue> ListaLingue { get; set; }

    /// <summary>
    /// Provinces and regions are loaded before the comuni because each comune row is matched
    /// against them in memory. The lists from GetProvince and GetRegioni begin with a blank
    /// placeholder entry, and that entry is carried into ListaProvince and ListaRegioni.
    /// </summary>
    public static void CaricaComuni() {
        var lista = new ObservableCollection<Comuni>();
        var listaProvince = new List<Province>();
        var listaRegioni = new List<Regioni>();
        var listaLingue = new List<Lingue>();
        listaProvince = GetProvince();
        listaRegioni = GetRegioni();
        listaLingue = GetLingue();
        lista.Clear();

        using (var db = new LibreriaFilesContext()) {
            foreach (var item in db.comuni) {
                // Provincia, CodiceAuto and IdRegione are taken from the province whose Id equals
                // the row's IdProvince. Nullable numeric columns fall back to 0 and swBlackList
                // falls back to false.
                var comune = new Comuni {
                    CodiceCatastale = item.CodiceCatastale,
                    Descrizione = item.Descrizione,
                    IdProvincia = item.IdProvince ?? 0,
                    Provincia = listaProvince.FirstOrDefault(z => z.Id == item.IdProvince).Descrizione,
                    CodiceAuto = listaProvince.FirstOrDefault(z => z.Id == item.IdProvince).CodiceAuto,
                    CodiceIstat = item.CodiceIstat ?? 0,
                    IdRegione = listaProvince.FirstOrDefault(z => z.Id == item.IdProvince).IdRegione,
                    Cap = item.Cap ?? 0,
                    ZonaTariffaria = item.ZonaTariffaria ?? 0,
                    CodiceNazioneEpt = item.CodiceNazioneEpt ?? 0,
                    swBlackList = item.swBlackList ?? false,
                    CodiceDmag = item.CodiceDmag ?? 0,
                };
                // The region is found through the IdRegione copied from the province, not through
                // a column on the comune row.
                comune.Regione = listaRegioni.FirstOrDefault(z => z.Id == comune.IdRegione).Descrizione;
                if (!item.CodiceErario.IsNullOrZero()) comune.CodiceErario = item.CodiceErario.Value;
                comune.TipoAggiornamento = item.TipoAggiornamento;
                if (item.CodiceErario.HasValue) comune.CodiceErario = item.CodiceErario.Value;
                // SiglaNazione uses CodiceAuto and falls back to CodiceIso2 when CodiceAuto is
                // null or empty.
                comune.SiglaNazione = item.CodiceAuto;
                if (string.IsNullOrEmpty(item.CodiceAuto)) comune.SiglaNazione = item.CodiceIso2;
                comune.CodiceIso2 = item.CodiceIso2;
                comune.CodiceIso3 = item.CodiceIso3;
                comune.CodiceIntra = item.CodiceIntra;
                comune.Continente = item.Continente;
                lista.Add(comune);
            }
        }

        // Ora da filtrare e ordinare per descrizione

        lista = new ObservableCollection<Comuni>(lista.Where(x => x.CodiceCatastale != "Z000"));
        // The Z000 entry has already been dropped by the filter above, so neither list built here
        // contains it.
        ListaComuniNascita = new ObservableCollection<Comuni>(lista.OrderBy(comune => comune.Descrizione));
        ListaComuni = new ObservableCollection<Comuni>(lista.Where(x => string.IsNullOrEmpty(x.TipoAggiornamento)).OrderBy(comune => comune.Descrizione));
        ListaProvince = new ObservableCollection<Province>(listaProvince);
        ListaRegioni = new ObservableCollection<Regioni>(listaRegioni);
        ListaLingue = new ObservableCollection<Lingue>(listaLingue);
        // The urban-denomination list comes from the generic table store under the key DENOMURBAN,
        // not from LibreriaFilesContext.
        ListaDenominazioneUrbanistica = GestoreTabelle.GetTabelle("DENOMURBAN");
        ListaComuniPS = CaricaComuniPS();
    }
    /// <summary>
    /// Builds a separate list in which IdProvincia and IdRegione hold the ISTAT codes of the
    /// province and region instead of their database Ids. FormaCodiceComune and FormaCodiceStato
    /// read these values. Regions and provinces are re-read here with only their ids and codes.
    /// </summary>
    public static ObservableCollection<Comuni> CaricaComuniPS() {
        ObservableCollection<Comuni> listacomune;
        listacomune = new ObservableCollection<Comuni>();
        var listaprovince = new List<Province>();
        var listanazioni = new List<Regioni>();
        using (var db = new LibreriaFilesContext())
        {
            var listaregioni = db.regioni;
            foreach (var item in listaregioni) {
                var reg = new Regioni();
                reg.CodiceIstat = item.CodiceIstat;
                reg.Id = item.Id;
                listanazioni.Add(reg);
            }
            var listapr = db.province;
            foreach (var item in listapr) {
                var prov = new Province();
                prov.Id = item.Id;
                prov.CodiceAuto = item.CodiceAuto;
                prov.CodiceIstat = item.CodiceIstat;
                prov.IdRegione = item.IdRegioni;
                listaprovince.Add(prov);
            }
            var entity = db.comuni;
            foreach (var item in entity) {
                {
                    var com = new Comuni();
                    com.CodiceCatastale = item.CodiceCatastale;
                    com.Descrizione = item.Descrizione;

                    // For rows with IdProvince 111, both the ISTAT code and the province lookup
                    // use the ...103 columns instead of the regular ones.
                    if (item.IdProvince == 111) {
                        com.CodiceIstat = item.CodiceIstat103.Value;
                    } else {
                        // Otherwise CodiceIstat is copied only when it is non-null and non-zero,
                        // so it stays at its default in those cases.
                        if (!item.CodiceIstat.IsNullOrZero()) com.CodiceIstat = item.CodiceIstat.Value;
                    }
                    Province provincia = listaprovince.FirstOrDefault(z => z.Id == item.IdProvince);
                    if (item.IdProvince == 111) provincia = listaprovince.FirstOrDefault(z => z.Id == item.IdProvince103);
                    if (provincia != null) {
                        com.CodiceAuto = provincia.CodiceAuto;
                        com.IdProvincia = provincia.CodiceIstat;
                        // First throws if no region has the province's IdRegione.
                        com.IdRegione = listanazioni.First(x => x.Id == provincia.IdRegione).CodiceIstat;
                    } else {
                        // A non-Z code with no matching province gets its values from its ISTAT
                        // number. For example, CodiceIstat 1023 gives CodiceAuto "PL", IdProvincia
                        // 500 + 1 = 501, CodiceIstat 23 and IdRegione 50. A Z code with no
                        // province keeps default IdProvincia and IdRegione and a null CodiceAuto.
                        if (!item.CodiceCatastale.StartsWith("Z")) {
                            if (item.CodiceIstat < 1000) com.CodiceAuto = "FU"; else if (item.CodiceIstat < 2000) com.CodiceAuto = "PL"; else com.CodiceAuto = "ZA";
                            com.IdProvincia = (short) (500 + com.CodiceIstat / 1000);
                            com.CodiceIstat = (short) (com.CodiceIstat % 1000);
                            com.IdRegione = 50;
                        }
                    }
                    listacomune.Add(com);
                }
            }
        }
        return listacomune;
    }

    /// <summary>
    /// Returns a new collection without Z-prefixed codes, so adding or removing items in it leaves
    /// ListaComuni unchanged. The Comuni objects themselves are shared with the cache.
    /// </summary>
    public static ObservableCollection<Comuni> GetComuni() {
        if (ListaComuni is null) CaricaComuni();
        return new ObservableCollection<Comuni>(ListaComuni.Where(x => !x.CodiceCatastale.StartsWith("Z")).OrderBy(comune => comune.Descrizione));
    }

    /// <summary>
    /// Returns the Z-prefixed entries, which are the foreign states. Unlike GetComuni, this method
    /// does not load on demand.
    /// </summary>
    public static ObservableCollection<Comuni> GetNazioni() {
        return new ObservableCollection<Comuni>(ListaComuni.Where(x => x.CodiceCatastale.StartsWith("Z")).OrderBy(comune => comune.Descrizione));
    }

    public static ObservableCollection<Tabelle> GetListaDenominazioniUrbanistiche() {
        return ListaDenominazioneUrbanistica;
    }

    /// <summary>
    /// Index 0 is a blank Regioni with default values. The database rows follow it, ordered by
    /// Descrizione.
    /// </summary>
    public static List<Regioni> GetRegioni() {
        var listaregioni = new List<Regioni>();
        listaregioni.Clear();
        var reg = new Regioni();
        listaregioni.Add(reg);
        using (var db = new LibreriaFilesContext()) {
            foreach (var item in db.regioni.OrderBy(c => c.Descrizione)) {
                reg = new Regioni();
                reg.Id = item.Id;
                reg.Descrizione = item.Descrizione;
                reg.CodiceErario = item.CodiceErario;
                reg.CodiceIstat = item.CodiceIstat;
                listaregioni.Add(reg);
            }
        }
        return listaregioni;
    }
    /// <summary>
    /// Has the same shape as GetRegioni: a blank Province first, then rows ordered by Descrizione.
    /// </summary>
    public static List<Province> GetProvince() {
        var listaprovince = new List<Province>();
        listaprovince.Clear();
        var pro = new Province();
        listaprovince.Add(pro);
        using (var db = new LibreriaFilesContext()) {
            foreach (var item in db.province.OrderBy(c => c.Descrizione)) {
                pro = new Province();
                pro.Id = item.Id;
                pro.Descrizione = item.Descrizione;
                pro.IdRegione = item.IdRegioni;
                pro.CodiceAuto = item.CodiceAuto;
                pro.CodiceIstat = item.CodiceIstat;
                listaprovince.Add(pro);
            }
        }
        return listaprovince;
    }
    /// <summary>
    /// Skips rows whose CodiceISO1 is null or empty and upper-cases the code and description. No
    /// placeholder entry is added.
    /// </summary>
    public static List<Lingue> GetLingue() {
        var listalingua = new List<Lingue>();
        listalingua.Clear();
        using (var db = new LibreriaFilesContext()) {
            foreach (var item in db.lingue.Where(x => !string.IsNullOrEmpty(x.CodiceISO1)).OrderBy(c => c.Descrizione)) {
                var lin = new Lingue {
                    Id = item.Id,
                    Codice = item.CodiceISO1.ToUpper(),
                    Descrizione = item.Descrizione.ToUpper()
                };
                listalingua.Add(lin);
            }
        }
        return listalingua;
    }
    /// <summary>
    /// These filters compare against database Ids, which match the Id values that CaricaComuni
    /// stored in ListaComuni.
    /// </summary>
    internal static IEnumerable<Comuni> GetComuni(Regioni regione) => GetComuni().Where(pro => pro.IdRegione == regione.Id);
    internal static IEnumerable<Comuni> GetComuni(Province provincia) => GetComuni().Where(pro => pro.IdProvincia == provincia.Id);
    /// <summary>
    /// The match is a case-insensitive substring search done by upper-casing both sides.
    /// </summary>
    internal static IEnumerable<Comuni> GetComuniFiltrati(string StringaVaiA) => GetComuni().Where(c => c.Descrizione.ToUpper().Contains(StringaVaiA.ToUpper()));
    /// <summary>
    /// Queries the database instead of the cache, so it can also find Z000 and rows with
    /// TipoAggiornamento set. Returns an empty string when there is no match.
    /// </summary>
    public static string GetDescrizioneComune(string codicecatastale) {
        using (var db = new LibreriaFilesContext()) {
            var reg = db.comuni.FirstOrDefault(x => x.CodiceCatastale == codicecatastale);
            return reg == null ? string.Empty : reg.Descrizione;
        }
    }
    /// <summary>
    /// Searches only ListaComuni and returns null when the code is absent from it.
    /// </summary>
    public static Comuni GetComune(string codicecatastale) {
        var reg = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecatastale);
        return reg;
    }
    public static string FormaCodiceComune(string codicecatastale) =>
        FormaCodiceComune(codicecatastale, false);
    /// <summary>
    /// Builds "4" + two-digit region + three-digit province + three-digit comune, so the result is
    /// nine characters long. When swsiglaprovincia is true, it adds the sigla padded to at least
    /// two characters. For example, region 3, province 15 and comune 146 give "403015146". First
    /// throws if the code is not in ListaComuniPS.
    /// </summary>
    public static string FormaCodiceComune(string codicecatastale, bool swsiglaprovincia) {
        var codiceistat = string.Empty;
        var entity = ListaComuniPS.First(x => x.CodiceCatastale == codicecatastale);
        var IdProvincia = entity.IdProvincia;
        // Provinces 40 and 41 are written as 140 and 141, and province 15 with comune 25 is
        // written as comune 925.
        if (IdProvincia == 40 || IdProvincia == 41) IdProvincia += 100;
        var CodiceIstat = entity.CodiceIstat;
        var CodiceAuto = entity.CodiceAuto;
        if (IdProvincia == 15 && CodiceIstat == 25) CodiceIstat = 925;
        // Nuoro
        if (IdProvincia == 95 && CodiceIstat == 79) {
            IdProvincia = 91;
            CodiceIstat = 13;
            CodiceAuto = "NU";
        }
        codiceistat = "4" + entity.IdRegione.ToString("00") + IdProvincia.ToString("000") + CodiceIstat.ToString("000");
        // A one-letter sigla gets a trailing space, so the suffixed result stays eleven characters
        // long.
        if (swsiglaprovincia) codiceistat += CodiceAuto.PadRight(2);
        return codiceistat;
    }

    /// <summary>
    /// The listed Z codes map to fixed nine-character strings, and Z230 and Z247 share one. Any
    /// other code gives "1" + eight-digit CodiceIstat, so 215 becomes "100000215". The
    /// ListaComuniPS lookup runs before the switch, so even the fixed codes must be present there
    /// or First throws.
    /// </summary>
    public static string FormaCodiceStato(string codicecatastale) {
        var codiceistat = string.Empty;
        var entity = ListaComuniPS.First(x => x.CodiceCatastale == codicecatastale);
        var CodiceIstat = entity.CodiceIstat;
        switch (codicecatastale) {
        case "Z148":
            codiceistat = "100000997";
            break;
        case "Z158":
            codiceistat = "100001000";
            break;
        case "Z159":
            codiceistat = "100001001";
            break;
        case "Z160":
            codiceistat = "100001002";
            break;
        case "Z161":
            codiceistat = "110000001";
            break;
        case "Z231":
            codiceistat = "110000003";
            break;
        case "Z113":
            codiceistat = "110000004";
            break;
        case "Z221":
            codiceistat = "110000005";
            break;
        case "Z230":
        case "Z247":
            codiceistat = "100000767";
            break;
        default:
            codiceistat = "1" + CodiceIstat.ToString("00000000");
            break;
        }
        return codiceistat;
    }
}
