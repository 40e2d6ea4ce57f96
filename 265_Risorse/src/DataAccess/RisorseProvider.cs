/*
 * Loads and saves the resource data of accommodation facilities: facilities, resource types,
 * resources and rooms, charge points and their types, departments, room-preparation notes and room
 * features. Each method that touches the database opens its own LibreriaDBContext in a using
 * block, copies records into model objects with GestioneDB.CopiaProprieta and returns them in
 * ObservableCollections, several with a blank first entry that stands for no choice. The only
 * shared state is the pair of type lists: CaricaTR fills them, and CaricaRisorse and
 * GetCaricaCamere look up each resource's type in LTRcompleta, so the types must be loaded first.
 * Save methods find a record by Id, add a new one when none matches, copy the values onto it and
 * call SaveChanges.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing.Printing;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Risorse.Model;
using Strutturericettive = Risorse.Model.Strutturericettive;

namespace Risorse.DataAccess;

public class RisorseProvider
{
    /// <summary>
    /// Active resource types filled by CaricaTR and returned by GetCaricaTR as this same instance,
    /// so a later CaricaTR clears and refills a collection that callers may still be bound to.
    /// </summary>
    private ObservableCollection<Tipologierisorse> LTR = new ObservableCollection<Tipologierisorse>();
    /// <summary>
    /// Lookup from which CaricaRisorse and GetCaricaCamere take each resource's TipologieRisorse;
    /// while it is empty, because CaricaTR has not run yet, those resources get a null type.
    /// </summary>
    private ObservableCollection<Tipologierisorse> LTRcompleta = new ObservableCollection<Tipologierisorse>();

    /// <summary>
    /// Builds the printer choice list from the printers installed on this machine, plus an empty
    /// entry for no printer.
    /// </summary>
    internal ObservableCollection<string> GetStampantiCollegate() {
        ObservableCollection<string> tutteStampanti = new ObservableCollection<string>();

        // The empty entry sorts ahead of every printer name under the default string ordering, so
        // after the OrderBy it stays first.
        tutteStampanti.Add("");
        for(int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++) {
            tutteStampanti.Add(PrinterSettings.InstalledPrinters[i]);
        }

        return new ObservableCollection<string>(tutteStampanti.OrderBy(x => x));
    }

    private ObservableCollection<Strutturericettive> CaricaSR()
    {
        var Ls = new ObservableCollection<Strutturericettive>();
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var record in ctx.strutturericettive)
            {
                var itemDaAggiungere = new Strutturericettive();
                GestioneDB.CopiaProprieta(record, itemDaAggiungere);
                Ls.Add(itemDaAggiungere);
            }
        }

        return Ls;
    }

    private ObservableCollection<Tipologierisorse> CaricaTR()
    {
        // Both lists are cleared first, so repeated calls replace their content instead of
        // appending duplicates.
        LTR.Clear();
        LTRcompleta.Clear();
        using (var ctx = new LibreriaDBContext())
        {
            // Types with Tipo "A" and those flagged obsolete are excluded in the query, where a
            // null swObsoleto counts as not obsolete; the rest come sorted by Tipo, then
            // Descrizione.
            foreach (var record in ctx.tipologierisorse
                         .OrderBy(z => z.Tipo).ThenBy(z => z.Descrizione)
                         .Where(z => z.Tipo != "A" &&
                                     (z.swObsoleto == null || (z.swObsoleto == false))))
            {
                var itemDaAggiungere = new Tipologierisorse();
                GestioneDB.CopiaProprieta(record, itemDaAggiungere);
                LTRcompleta.Add(itemDaAggiungere);
                // With the query's filter, every record that reaches this point passes this test,
                // so both lists end up holding the same objects.
                if (itemDaAggiungere.swObsoleto is null ||
                    itemDaAggiungere.swObsoleto == false)
                    LTR.Add(itemDaAggiungere);
            }
        }

        return LTR;
    }

    private ObservableCollection<Risorse.Model.Risorse> CaricaRisorse(int idsr)
    {
        var Ls = new ObservableCollection<Risorse.Model.Risorse>();
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var record in ctx.risorse
                         .Where(z => z.IdStrutturaRicettiva == idsr))
            {
                var itemDaAggiungere = new Risorse.Model.Risorse();
                GestioneDB.CopiaProprieta(record, itemDaAggiungere);
                // Resolved from the cached list rather than the database; a type that has Tipo
                // "A", is obsolete or was not loaded yet gives null here.
                itemDaAggiungere.TipologieRisorse =
                    LTRcompleta.FirstOrDefault(z => z.Id == record.IdTipologieRisorse);
                Ls.Add(itemDaAggiungere);
            }
        }

        return Ls;
    }

    public ObservableCollection<Strutturericettive> GetCaricaSR()
    {
        return CaricaSR();
    }

    public ObservableCollection<Tipologierisorse> GetCaricaTR()
    {
        return CaricaTR();
    }

    public ObservableCollection<Risorse.Model.Risorse> GetCaricaRisorse(int idsr)
    {
        return CaricaRisorse(idsr);
    }

    /// <summary>
    /// This inserts or updates. TipologieRisorse must be set, because bridator Id is read after the
    /// property copy. That assignment overwrites whatever the copy put in IdTipologieRisorse.
    /// </summary>
    public void AggiornaRisorse(Risorse.Model.Risorse TRisorse)
    {
        using (var ctx = new LibreriaDBContext())
        {
            var record = ctx.risorse.FirstOrDefault(z => z.Id == TRisorse.Id);
            // No record with this Id means a new resource: the entity is added to the context
            // first and filled by the copy below, and SaveChanges then inserts it.
            if (record is null)
            {
                record = new Libreria.Model.risorse();
                ctx.risorse.Add(record);
            }

            GestioneDB.CopiaProprieta(TRisorse, record);
            record.IdTipologieRisorse = TRisorse.TipologieRisorse.Id;
            ctx.SaveChanges();
            // The key is written back after SaveChanges, so a newly inserted resource gets bridator
            // database Id. A second call then updates the record instead of inserting again.
            TRisorse.Id = record.Id;
        }
    }

    public void CancellaRisorse(Risorse.Model.Risorse TRisorse)
    {
        using (var ctx = new LibreriaDBContext())
        {
            var record = ctx.risorse.FirstOrDefault(z => z.Id == TRisorse.Id);
            // An Id that matches no record is a no-op and nothing is saved.
            if (record is not null)
            {
                ctx.Remove(record);
                ctx.SaveChanges();
            }
        }
    }

    public ObservableCollection<Reparti> GetReparti()
    {
        var lc = new ObservableCollection<Reparti>();
        var @out = new ObservableCollection<Reparti>();
        // Blank entry for no department; it goes through the same Descrizione sort as the others.
        lc.Add(new Reparti());
        using (var ctx = new LibreriaDBContext())
        {
            // Departments with TipoProduzione 4 or 1 are left out before the leaf check, so their
            // children are not excluded on account of them.
            foreach (var record in ctx.reparti.Where(x => x.TipoProduzione != 4 && x.TipoProduzione != 1))
            {
                var robj = new Reparti();
                GestioneDB.CopiaProprieta(record, robj);
                robj.Id = record.Id;
                @out.Add(robj);
            }
        }

        // Keeps only leaf departments, those that no other loaded department names as IdParent.
        // Example: 10 with children 11 and 12 gives just 11 and 12. Each item scans the whole
        // list, so the cost grows with the square of the count.
        foreach (var item in @out)
            if (@out.Where(x => x.IdParent == item.Id).Count() == 0)
            {
                var itemout = new Reparti();
                GestioneDB.CopiaProprieta(item, itemout);
                lc.Add(itemout);
            }

        return new ObservableCollection<Reparti>(lc.OrderBy(o => o.Descrizione));
    }

    public ObservableCollection<Puntiaddebito> CaricaListaPuntiAddebito(int idrisorsa)
    {
        var lc = new ObservableCollection<Puntiaddebito>();
        using (var ctx = new LibreriaDBContext())
        {
            // Returns the charge points of one resource in the order the database yields them; an
            // unknown resource gives an empty list.
            foreach (var record in ctx.puntiaddebito.Where(z => z.IdRisorse == idrisorsa))
            {
                var itemDaAggiungere = new Puntiaddebito();
                GestioneDB.CopiaProprieta(record, itemDaAggiungere);
                lc.Add(itemDaAggiungere);
            }
        }

        return lc;
    }

    public void AggiornaPuntoAddebito(Puntiaddebito TPuntoAddebito)
    {
        using (var ctx = new LibreriaDBContext())
        {
            var record = ctx.puntiaddebito.FirstOrDefault(z => z.Id == TPuntoAddebito.Id);
            if (record is null)
            {
                record = new Libreria.Model.puntiaddebito();
                ctx.puntiaddebito.Add(record);
            }

            // Values are copied after Add, so a new record and an existing one are filled the same
            // way before the single SaveChanges.
            GestioneDB.CopiaProprieta(TPuntoAddebito, record);
            ctx.SaveChanges();
        }
    }

    public void CancellaPuntoAddebito(Puntiaddebito TPuntoAddebito)
    {
        using (var ctx = new LibreriaDBContext())
        {
            var record = ctx.puntiaddebito.FirstOrDefault(z => z.Id == TPuntoAddebito.Id);
            if (record is not null)
            {
                ctx.Remove(record);
                ctx.SaveChanges();
            }
        }
    }

    public void AggiornaPuntiAddebitoMultipli(PuntiAddebitoMultipli TPuntiAddebitoMultipli)
    {
        using (var ctx = new LibreriaDBContext())
        {
            // Dal and Al are both inclusive; when Dal is greater than Al no code is built and
            // SaveChanges has nothing to write.
            for (var c = TPuntiAddebitoMultipli.Dal; c <= TPuntiAddebitoMultipli.Al; c++)
            {
                var codice = string.Empty;
                // The free prefix is trimmed, but a charge point type with its own PrefissoCodice
                // replaces it untrimmed.
                if (!string.IsNullOrEmpty(TPuntiAddebitoMultipli.Prefisso))
                    codice = TPuntiAddebitoMultipli.Prefisso.Trim();

                if (TPuntiAddebitoMultipli.TipiPuntiAddebito is not null &&
                    !string.IsNullOrEmpty(TPuntiAddebitoMultipli.TipiPuntiAddebito.PrefissoCodice))
                    codice = TPuntiAddebitoMultipli.TipiPuntiAddebito.PrefissoCodice;
                // The counter is appended as plain digits with no padding. Example: Prefisso " T "
                // with Dal 1 and Al 3 gives T1, T2, T3; a type whose PrefissoCodice is B gives B1,
                // B2, B3 instead.
                codice += c;
                // An existing charge point of the same resource with the same code is updated
                // rather than duplicated, so running a range again rewrites those points.
                var record = ctx.puntiaddebito.FirstOrDefault(x =>
                    x.IdRisorse == TPuntiAddebitoMultipli.IdRisorse && x.Codice == codice);
                if (record is null) record = new Libreria.Model.puntiaddebito();
                record.IdRisorse = TPuntiAddebitoMultipli.IdRisorse;
                record.Codice = codice;
                // These values overwrite whatever the matched existing points held before.
                record.NumeroPosti = TPuntiAddebitoMultipli.NumeroPosti;
                record.PercorsoIcona = TPuntiAddebitoMultipli.PercorsoIcona;
                // "T" is the default type, used only when no charge point type is chosen. A chosen
                // type supplies both bridator Id and bridator Tipo.
                record.Tipo = "T";
                if (TPuntiAddebitoMultipli.TipiPuntiAddebito is not null)
                {
                    record.IdTipiPuntiAddebito = TPuntiAddebitoMultipli.TipiPuntiAddebito.Id;
                    record.Tipo = TPuntiAddebitoMultipli.TipiPuntiAddebito.Tipo;
                }

                // Only records not yet stored, with Id 0, are added; matched ones are already
                // tracked by the context, so the SaveChanges after the loop writes the whole range
                // in one save.
                if (record.Id == 0) ctx.puntiaddebito.Add(record);
            }

            ctx.SaveChanges();
        }
    }

    internal ObservableCollection<Risorse.Model.Risorse> GetCaricaCamere(int idsr)
    {
        var lc = new ObservableCollection<Risorse.Model.Risorse>();
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var record in ctx.risorse
                         .Where(z => z.IdStrutturaRicettiva == idsr && z.tipologierisorse.Tipo == "C"))
            {
                var itemDaAggiungere = new Risorse.Model.Risorse();
                GestioneDB.CopiaProprieta(record, itemDaAggiungere);
                itemDaAggiungere.TipologieRisorse =
                    LTRcompleta.FirstOrDefault(z => z.Id == record.IdTipologieRisorse);
                lc.Add(itemDaAggiungere);
            }
        }

        // Sorted in memory by Ordine, then Codice, after the query has been read.
        return new ObservableCollection<Risorse.Model.Risorse>(
            lc.OrderBy(o => o.Ordine).ThenBy(x => x.Codice));
    }

    internal void AggiornaCamere(ObservableCollection<Risorse.Model.Risorse> listacamere)
    {
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var itemdarec in listacamere)
            {
                // First throws when no resource has this Id; only the five layout fields below are
                // written, and the rest of the record is left as it is.
                var record = ctx.risorse.First(x => x.Id == itemdarec.Id);
                record.Raggruppamento = itemdarec.Raggruppamento;
                record.Descrizione = itemdarec.Descrizione;
                record.Ordine = itemdarec.Ordine;
                record.Piano = itemdarec.Piano;
                record.OrdinePlanning = itemdarec.OrdinePlanning;
            }

            // Changes for all rooms are saved once, after the loop, through the context's
            // Salvadati.
            ctx.Salvadati();
        }
    }

    internal ObservableCollection<Tabelle> GetColori()
    {
        var lc = new ObservableCollection<Tabelle>();
        // Lists the names of the public properties of the WPF Brushes class, one per predefined
        // brush, read by reflection.
        foreach (var prop in typeof(System.Windows.Media.Brushes).GetProperties())
            lc.Add(new Tabelle { Descrizione = prop.Name });
        // Blank entry at index 0 stands for no colour.
        lc.Insert(0, new Tabelle());
        return lc;
    }


    public ObservableCollection<Tabelle> GetPreparazioneCamere()
    {
        var lc = new ObservableCollection<Tabelle>();
        // The Id 0 entry stands for no preparation note; AggiornaPreparazioneCamere turns an Id of
        // 0 back into null.
        lc.Add(new Tabelle { Id = 0 });
        using (var ctx = new LibreriaDBContext())
        {
            // Room-preparation notes are the annotazioni rows with Tipo "PC", sorted by
            // Descrizione.
            foreach (var record in ctx.annotazioni.Where(z => z.Tipo == "PC").OrderBy(z => z.Descrizione))
            {
                var itemDaAggiungere = new Tabelle();
                itemDaAggiungere.Id = record.Id;
                itemDaAggiungere.Descrizione = record.Descrizione;
                lc.Add(itemDaAggiungere);
            }
        }

        return lc;
    }

    public void AggiornaPreparazioneCamere(ObservableCollection<Risorse.Model.Risorse> listaCamere)
    {
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var recordrisorse in listaCamere)
            {
                // Each room in the list is expected to exist in risorse, since the result is used
                // without a null check.
                var rec = ctx.risorse.FirstOrDefault(z => z.Id == recordrisorse.Id);
                rec.IdAnnotazioni = recordrisorse.IdAnnotazioni;
                // Null or zero, such as the blank choice from GetPreparazioneCamere, clears the
                // link to the note.
                if (FunzioniNumeriche.IsNullOrZero(recordrisorse.IdAnnotazioni)) rec.IdAnnotazioni = null;
            }

            ctx.SaveChanges();
        }
    }

    internal ObservableCollection<Tipipuntiaddebito> CaricaListaTipiPuntiAddebito()
    {
        var lc = new ObservableCollection<Tipipuntiaddebito>();
        using (var ctx = new LibreriaDBContext())
        {
            // Charge point types come back sorted by Descrizione.
            foreach (var record in ctx.tipipuntiaddebito.OrderBy(z => z.Descrizione))
            {
                var itemDaAggiungere = new Tipipuntiaddebito();
                GestioneDB.CopiaProprieta(record, itemDaAggiungere);
                lc.Add(itemDaAggiungere);
            }
        }

        return lc;
    }

    internal ObservableCollection<Ctrhotel> GetCtrHotel()
    {
        var ret = new ObservableCollection<Ctrhotel>();
        // Blank entry for no choice, sorted together with the loaded records.
        ret.Add(new Ctrhotel());
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var record in ctx.ctrhotel)
            {
                var itemDaAggiungere = new Ctrhotel();
                GestioneDB.CopiaProprieta(record, itemDaAggiungere);
                ret.Add(itemDaAggiungere);
            }

            return new ObservableCollection<Ctrhotel>(ret.OrderBy(o => o.Descrizione));
        }
    }

    public void AggiornaTipiPuntiAddebito(Tipipuntiaddebito TipiPuntiAddebito)
    {
        using (var ctx = new LibreriaDBContext())
        {
            // Insert-or-update keyed on Id, in the same way as AggiornaPuntoAddebito.
            var record = ctx.tipipuntiaddebito.FirstOrDefault(z => z.Id == TipiPuntiAddebito.Id);
            if (record is null)
            {
                record = new Libreria.Model.tipipuntiaddebito();
                ctx.tipipuntiaddebito.Add(record);
            }

            GestioneDB.CopiaProprieta(TipiPuntiAddebito, record);
            ctx.SaveChanges();
        }
    }


    public void CancellaTipiPuntiAddebito(int iddacancellare)
    {
        using (var ctx = new LibreriaDBContext())
        {
            // Deleted by Id alone; an unknown Id is a no-op.
            var record = ctx.tipipuntiaddebito.FirstOrDefault(z => z.Id == iddacancellare);
            if (record is not null)
            {
                ctx.Remove(record);
                ctx.SaveChanges();
            }
        }
    }

    internal ObservableCollection<Caratteristicherisorse> GetCaratteristiche()
    {
        var ret = new ObservableCollection<Caratteristicherisorse>();

        using (var ctx = new LibreriaDBContext())
        {
            foreach (var record in ctx.caratteristicherisorse)
            {
                var itemDaAggiungere = new Caratteristicherisorse();
                GestioneDB.CopiaProprieta(record, itemDaAggiungere);
                ret.Add(itemDaAggiungere);
            }
        }

        // Sorted in memory by Descrizione after all records have been read.
        return new ObservableCollection<Caratteristicherisorse>(ret.OrderBy(o => o.Descrizione));
    }

    /// <summary>
    /// This returns how many links were actually created. Rooms that already have the feature are
    /// skipped and not counted. Each insert is saved on bridator own, so links added before a failure
    /// remain.
    /// </summary>
    internal int AggiungiCaratteristica(Caratteristicherisorse caratteristicaFiltro,
        ObservableCollection<Risorse.Model.Risorse> listaCamereSelezionate)
    {
        var @out = 0;
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var item in listaCamereSelezionate)
            {
                // The lookup queries the database, and because each insert is saved at once, a
                // room listed twice in the selection still gets a single link.
                var recordDB = ctx.risorsecaratteristiche.FirstOrDefault(x =>
                    x.IdRisorsa == item.Id && x.IdCaratteristicaRisorsa == caratteristicaFiltro.Id);
                if (recordDB is null)
                {
                    recordDB = new risorsecaratteristiche
                    {
                        IdRisorsa = item.Id,
                        IdCaratteristicaRisorsa = caratteristicaFiltro.Id
                    };
                    ctx.risorsecaratteristiche.Add(recordDB);
                    ctx.SaveChanges();
                    @out++;
                }
            }
        }

        return @out;
    }

    /// <summary>
    /// This returns how many links were removed. Rooms without the feature are skipped. Each
    /// removal is saved on bridator own.
    /// </summary>
    internal int EliminaCaratteristica(Caratteristicherisorse caratteristicaFiltro,
        ObservableCollection<Risorse.Model.Risorse> listaCamereSelezionate)
    {
        var @out = 0;
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var item in listaCamereSelezionate)
            {
                // Matches the link by both room and feature, so links of the room to other
                // features are left untouched.
                var recordDB = ctx.risorsecaratteristiche.FirstOrDefault(x =>
                    x.IdRisorsa == item.Id && x.IdCaratteristicaRisorsa == caratteristicaFiltro.Id);
                if (recordDB is not null)
                {
                    ctx.risorsecaratteristiche.Remove(recordDB);
                    ctx.SaveChanges();
                    @out++;
                }
            }
        }

        return @out;
    }

    internal void GetCaratteristicheCamere(ObservableCollection<Risorse.Model.Risorse> listaCamere)
    {
        using (var ctx = new LibreriaDBContext())
        {
            // Runs one query per room; a room with no features keeps its DettaglioCaratteristiche
            // unchanged.
            foreach (var item in listaCamere)
            foreach (var record in ctx.risorsecaratteristiche
                         .Include("caratteristicherisorse")
                         .Where(x => x.IdRisorsa == item.Id))
            {
                // The list is created on first use and never cleared, so calling this twice on the
                // same rooms adds every feature again.
                if (item.DettaglioCaratteristiche == null) item.DettaglioCaratteristiche = new();
                item.DettaglioCaratteristiche.Add(new Caratteristicherisorse
                {
                    Id = record.IdCaratteristicaRisorsa,
                    Descrizione = record.caratteristicherisorse.Descrizione
                });
            }
        }
    }
}
