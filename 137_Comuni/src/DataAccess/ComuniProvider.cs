/*
 * Loads regions, provinces and municipalities from LibreriaFilesContext into in-memory lists when
 * constructed, and serves filtered views of the municipality list. The constructor fills regions
 * and provinces first, because CaricaComuni looks up each municipality's province and region in
 * those lists to fill its descriptive fields. The GetComuni overloads and GetComuniFiltrati only
 * read the cached list; when their flag is set they keep entries whose TipoAggiornamento is null
 * or empty. AggiornaComuni reconciles the database table with a spreadsheet the user picks, then
 * writes a text report of what changed to a temp file and opens it.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace Comuni.DataAccess {
  public class ComuniProvider {
    #region Collezioni

    /// <summary>
    /// Municipality cache built by CaricaComuni; the unfiltered GetComuni returns this same
    /// instance, so callers share it.
    /// </summary>
    private ObservableCollection<Model.Comuni> listaComuni = [];

    /// <summary>
    /// Provinces sorted by description, preceded by one default entry added in the constructor.
    /// </summary>
    private List<Model.Province> listaProvince = [];

    /// <summary>
    /// Regions sorted by description, preceded by one default entry added in the constructor.
    /// </summary>
    private List<Model.Regioni> listaRegioni = [];

    #endregion

    #region Costruttori

    /// <summary>
    /// Order matters: regions and provinces must be loaded before CaricaComuni, which reads both
    /// lists to resolve names.
    /// </summary>
    public ComuniProvider() {
      listaRegioni.Clear();
      // A default Regioni goes in ahead of the sorted rows, so the list has at least one entry
      // even if the table is empty.
      Model.Regioni reg = new();
      listaRegioni.Add(reg);
      // Each table is read through its own short-lived context, disposed at the end of the using
      // block.
      using (Libreria.DataContext.LibreriaFilesContext db = new()) {
        foreach (Libreria.Model.regioni item in db.regioni.OrderBy(c => c.Descrizione)) {
          Model.Regioni newitem = new() {
            Id = item.Id,
            Descrizione = item.Descrizione
          };
          listaRegioni.Add(newitem);
        }
      }

      listaProvince.Clear();
      // As with regions, a default Province is placed ahead of the database rows.
      Model.Province p = new();
      listaProvince.Add(p);
      using (Libreria.DataContext.LibreriaFilesContext db = new()) {
        foreach (Libreria.Model.province item in db.province.OrderBy(c => c.Descrizione)) {
          Model.Province newitem = new() {
            Id = item.Id,
            Descrizione = item.Descrizione,
            IdRegione = item.IdRegioni,
            CodiceAuto = item.CodiceAuto
          };
          listaProvince.Add(newitem);
        }
      }

      CaricaComuni();
    }

    #endregion

    #region Metodi

    /// <summary>
    /// Copies each database row into a Model.Comuni, resolving the province fields by matching
    /// IdProvince against listaProvince and the region through that province's IdRegione; nullable
    /// numeric columns become 0 through GetValueOrDefault.
    /// </summary>
    private ObservableCollection<Model.Comuni> CaricaComuni() {
      listaComuni.Clear();
      using (Libreria.DataContext.LibreriaFilesContext db = new()) {
        // Rows whose CodiceCatastale begins with "Z" are excluded; every other row is loaded.
        foreach (Libreria.Model.comuni item in db.comuni.Where(x => x.CodiceCatastale.Substring(0, 1) != "Z")) {
          Model.Comuni comune = new() {
            CodiceCatastale = item.CodiceCatastale,
            Descrizione = item.Descrizione,
            IdProvincia = item.IdProvince == null ? (short)0 : (short)item.IdProvince,
            Provincia = listaProvince.FirstOrDefault(z => z.Id == item.IdProvince).Descrizione,
            CodiceAuto = listaProvince.FirstOrDefault(z => z.Id == item.IdProvince).CodiceAuto,
            CodiceIstat = item.CodiceIstat.GetValueOrDefault(),
            IdRegione = listaProvince.FirstOrDefault(z => z.Id == item.IdProvince).IdRegione,
            Regione = listaRegioni.FirstOrDefault(z => z.Id == listaProvince.FirstOrDefault(z => z.Id == item.IdProvince).IdRegione).Descrizione,
            Cap = item.Cap.GetValueOrDefault(),
            ZonaTariffaria = item.ZonaTariffaria.GetValueOrDefault(),
            CodiceDmag = item.CodiceDmag.GetValueOrDefault(),
            TipoAggiornamento = item.TipoAggiornamento
          };
          listaComuni.Add(comune);
        }
      }

      // The loaded rows are sorted by Descrizione into a new collection that replaces the field;
      // the constructor ignores the return value.
      listaComuni = new(listaComuni.OrderBy(comune => comune.Descrizione));
      return listaComuni;
    }

    public ObservableCollection<Model.Comuni> GetComuni() {
      return GetComuni(false);
    }

    /// <summary>
    /// With the flag set, returns a new collection of entries with empty TipoAggiornamento;
    /// otherwise returns the cached instance itself, so changes made to it by the caller reach the
    /// cache.
    /// </summary>
    public ObservableCollection<Model.Comuni> GetComuni(bool swFiltroAttivi) {
      if (swFiltroAttivi) {
        return new(listaComuni.Where(x => string.IsNullOrEmpty(x.TipoAggiornamento)));
      } else {
        return listaComuni;
      }
    }

    /// <summary>
    /// Returns the internal list, default entry included.
    /// </summary>
    public List<Model.Regioni> GetRegioni() {
      return listaRegioni;
    }

    public List<Model.Province> GetProvince() {
      return listaProvince;
    }

    /// <summary>
    /// The query is lazy: it runs over listaComuni only when the caller enumerates it, matching
    /// IdRegione to regione.Id.
    /// </summary>
    internal IEnumerable<Model.Comuni> GetComuni(Model.Regioni regione, bool swFiltroAttivi) {
      if (swFiltroAttivi) {
        return listaComuni.Where(pro => pro.IdRegione == regione.Id && string.IsNullOrEmpty(pro.TipoAggiornamento));
      } else {
        return listaComuni.Where(pro => pro.IdRegione == regione.Id);
      }
    }

    /// <summary>
    /// Lazy filter on IdProvincia equal to provincia.Id, optionally restricted to entries with
    /// empty TipoAggiornamento.
    /// </summary>
    internal IEnumerable<Model.Comuni> GetComuni(Model.Province provincia, bool swFiltroAttivi) {
      if (swFiltroAttivi) {
        return listaComuni.Where(pro => pro.IdProvincia == provincia.Id && string.IsNullOrEmpty(pro.TipoAggiornamento));
      } else {
        return listaComuni.Where(pro => pro.IdProvincia == provincia.Id);
      }
    }

    /// <summary>
    /// Case-insensitive substring match through ToUpper on both sides: "mar" becomes "MAR" and
    /// matches "SAN MARCO"; an empty search string matches every entry.
    /// </summary>
    internal IEnumerable<Model.Comuni> GetComuniFiltrati(string StringaVaiA, bool swFiltroAttivi) {
      if (swFiltroAttivi) {
        return listaComuni.Where(c => c.Descrizione.ToUpper().Contains(StringaVaiA.ToUpper()) && string.IsNullOrEmpty(c.TipoAggiornamento));
      } else {
        return listaComuni.Where(c => c.Descrizione.ToUpper().Contains(StringaVaiA.ToUpper()));
      }
    }

    /// <summary>
    /// Steps: pick a spreadsheet, update or add a database row for each sheet row, save, mark rows
    /// absent from the sheet with "AGG", then show the collected report.
    /// </summary>
    internal void AggiornaComuni() {
      using (Libreria.DataContext.LibreriaFilesContext db = new()) {
        ObservableCollection<Libreria.Model.comuni> listacomuni = new(db.comuni.Where(x => !x.CodiceCatastale.StartsWith("Z")));

        // Lets the user choose an xls file; only the first returned path is used.
        string[] tabella = Libreria.Varie.SceltaFile("\\\\fileserver.example\\ESTERNO\\archivio\\comuni", "xls");
        // No file (the dialog cancelled) or an empty first path: nothing is changed.
        if (tabella == null || string.IsNullOrEmpty(tabella[0])) {
          return;
        }

        // Wait cursor shown only after a file is chosen; it is set back to Arrow at the end.
        System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
        // These entities are tracked by db, so the changes made to them below are written by
        // SaveChanges.
        listacomuni = new(db.comuni.Where(x => !x.CodiceCatastale.StartsWith("Z")));

        // Light copies holding only the key and TipoAggiornamento; swTrattato marks the ones found
        // in the sheet, so the leftovers can be found afterwards.
        ObservableCollection<Model.Comuni> collezione = [];
        foreach (Libreria.Model.comuni item in listacomuni) {
          collezione.Add(new Model.Comuni() {
            CodiceCatastale = item.CodiceCatastale,
            TipoAggiornamento = item.TipoAggiornamento,
          });
        }
        string nomefiletabella = tabella[0];
        // Data starts at row 2 of the first sheet; rows are read until column S is empty.
        int cont = 2;
        Libreria.FunzioniExcel excel = new(nomefiletabella);
        excel.CambiaFoglio(1);
        string messaggio = string.Empty;
        while (true) {
          bool nuovoComune = false;
          // Column S holds the CodiceCatastale key that ties a sheet row to a database row.
          object XcodCatastale = excel.LeggiCella("S" + cont.ToString());
          if (XcodCatastale == null || string.IsNullOrEmpty(XcodCatastale.ToString())) {
            break;
          }

          Model.Comuni elemento = collezione.FirstOrDefault(x => x.CodiceCatastale == XcodCatastale.ToString());
          if (elemento != null) {
            elemento.swTrattato = true;
          }

          // A code not in the database becomes a new entity with the uppercased description from
          // column F; nuovoComune then suppresses the change messages for that row, though its
          // fields are still set below.
          Libreria.Model.comuni comune = listacomuni.FirstOrDefault(x => x.CodiceCatastale == XcodCatastale.ToString());
          if (comune == null) {
            comune = new() {
              CodiceCatastale = XcodCatastale.ToString(),
              Descrizione = excel.LeggiCella("F" + cont.ToString()).ToString().ToUpper()
            };
            db.comuni.Add(comune);
            messaggio = messaggio + "Aggiunto " + comune.CodiceCatastale + " " + comune.Descrizione + System.Environment.NewLine;
            nuovoComune = true;
          }
          // Columns C and D give IdProvince and CodiceIstat, converted to int and then cast to
          // short.
          short xprovincia = (short)Convert.ToInt32(excel.LeggiCella("C" + cont.ToString()));
          short xcodIstat = (short)Convert.ToInt32(excel.LeggiCella("D" + cont.ToString()));
          // Each field is assigned and logged, with its old and new values, only when it differs
          // from the sheet.
          if (comune.IdProvince != xprovincia) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica provincia del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.IdProvince + " a " + xprovincia + System.Environment.NewLine;
            }

            comune.IdProvince = xprovincia;
          }

          if (comune.CodiceIstat != xcodIstat) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica codice ISTAT del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.CodiceIstat + " a " + xcodIstat + System.Environment.NewLine;
            }

            comune.CodiceIstat = xcodIstat;
          }

          // Column Q packs two values: the thousands give the province and the remainder the code,
          // so 58091 yields 58 and 91.
          int xprovincia108 = Convert.ToInt32(excel.LeggiCella("Q" + cont.ToString()));
          xprovincia = (short)(xprovincia108 / 1000);
          xcodIstat = (short)(xprovincia108 % 1000);
          if (comune.IdProvince107 != xprovincia) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica provincia107 del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.IdProvince107 + " a " + xprovincia + System.Environment.NewLine;
            }

            comune.IdProvince107 = xprovincia;
          }

          if (comune.CodiceIstat107 != xcodIstat) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica codice ISTAT 107 del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.CodiceIstat107 + " a " + xcodIstat + System.Environment.NewLine;
            }

            comune.CodiceIstat107 = xcodIstat;
          }

          // Column R is split the same way into IdProvince103 and CodiceIstat103.
          int xprovincia105 = Convert.ToInt32(excel.LeggiCella("R" + cont.ToString()));
          xprovincia = (short)(xprovincia105 / 1000);
          xcodIstat = (short)(xprovincia105 % 1000);
          if (comune.IdProvince103 != xprovincia) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica provincia103 del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.IdProvince103 + " a " + xprovincia + System.Environment.NewLine;
            }

            comune.IdProvince103 = xprovincia;
          }

          if (comune.CodiceIstat103 != xcodIstat) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica codice ISTAT 103 del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.CodiceIstat103 + " a " + xcodIstat + System.Environment.NewLine;
            }

            comune.CodiceIstat103 = xcodIstat;
          }

          // Column P is split the same way into IdProvince110 and CodiceIstat110.
          int xprovincia110 = Convert.ToInt32(excel.LeggiCella("P" + cont.ToString()));
          xprovincia = (short)(xprovincia110 / 1000);
          xcodIstat = (short)(xprovincia110 % 1000);
          if (comune.IdProvince110 != xprovincia) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica provincia110 del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.IdProvince110 + " a " + xprovincia + System.Environment.NewLine;
            }

            comune.IdProvince110 = xprovincia;
          }

          if (comune.CodiceIstat110 != xcodIstat) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica codice ISTAT 110 del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.CodiceIstat110 + " a " + xcodIstat + System.Environment.NewLine;
            }

            comune.CodiceIstat110 = xcodIstat;
          }

          // Column E is split the same way into IdProvince111 and CodiceIstat111.
          int xprovincia112 = Convert.ToInt32(excel.LeggiCella("E" + cont.ToString()));
          xprovincia = (short)(xprovincia112 / 1000);
          xcodIstat = (short)(xprovincia112 % 1000);
          if (comune.IdProvince111 != xprovincia) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica provincia111 del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.IdProvince111 + " a " + xprovincia + System.Environment.NewLine;
            }

            comune.IdProvince111 = xprovincia;
          }

          if (comune.CodiceIstat111 != xcodIstat) {
            if (!nuovoComune) {
              messaggio = messaggio + "Modifica codice ISTAT 111 del comune " + comune.CodiceCatastale + " " + comune.Descrizione + " da " + comune.CodiceIstat111 + " a " + xcodIstat + System.Environment.NewLine;
            }

            comune.CodiceIstat111 = xcodIstat;
          }

          cont++;
        }
        excel.Close();
        // One save for all sheet rows, before the missing rows are marked.
        db.SaveChanges();

        // Keeps rows not seen in the sheet whose TipoAggiornamento is still empty, so rows already
        // marked are not logged again.
        collezione = new(collezione.Where(x => !x.swTrattato && string.IsNullOrEmpty(x.TipoAggiornamento)));
        using (IEnumerator<Model.Comuni> en = collezione.GetEnumerator()) {
          while (en.MoveNext()) {
            Model.Comuni comunenontrattato = en.Current;
            // Each leftover is looked up again in the context, set to "AGG" and saved on its own.
            Libreria.Model.comuni comunedb = db.comuni.FirstOrDefault(x => x.CodiceCatastale == comunenontrattato.CodiceCatastale);
            if (comunedb != null) {
              comunedb.TipoAggiornamento = "AGG";
              messaggio = messaggio + "Modifica tipo aggiornamento del comune " + comunedb.CodiceCatastale + " " + comunedb.Descrizione + System.Environment.NewLine;
              db.SaveChanges();
            }
          }
        }

        // The report goes to a new temp file that ProcessStart then opens; with no changes it
        // holds only an empty line.
        string tempFile = System.IO.Path.GetTempFileName();
        System.IO.StreamWriter Writer = new(tempFile);
        Writer.WriteLine(messaggio);
        Writer.Flush();
        Writer.Close();
        Libreria.Varie.ProcessStart(tempFile);
        System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
      }
    }
    #endregion
  }
}
