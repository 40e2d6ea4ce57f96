/*
 * Reads and updates cassa rows and their related cassaacconti and partiteincassi rows, and builds
 * the list of guests present at a structure on a given date. Each method that touches the database
 * opens its own LibreriaDBContext and saves before disposing it, so no tracked entities are shared
 * between calls. The lookup methods instead return the provider's cached collections, so callers
 * get the same instances on every call. AggiornaCassaAcconti keeps one balancing row without a
 * booking per cassa, and AggiornaCassaAccontiPrenotazioni replaces that row with per-booking rows.
 */
#region

using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using CassaHotel.Model;
using CassaHotel.Views;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

#endregion

namespace CassaHotel.DataAccess;

public partial class CassaHotelProvider
{
    public Cassa CaricaDatiCassa(int idcassa) => CaricaDatiCassa(idcassa, false);

    internal ObservableCollection<Tipiincassi> CaricaTipiIncasso() => listatipiincasso;

    internal ObservableCollection<Codiciiva> CaricaCodiciIva() => listacodiciiva;

    internal ObservableCollection<Clifor> GetClifor() => listaclifor;

    internal ObservableCollection<Clifor> GetCliforHotel()
    {
        // Keeps clifor whose htlTipoCliente is set and non-zero; the collection is new, so adding
        // to it leaves listaclifor unchanged, though the items are shared.
        return new ObservableCollection<Clifor>(listaclifor.Where(x=>x.htlTipoCliente is not null and not 0));
    }

    internal void AggiornaAnnullato(int idcassa)
    {
        using LibreriaDBContext ctx = new();
        // An unknown Id does nothing and raises no error.
        cassa? _cassa = ctx.cassa.FirstOrDefault(x => x.Id == idcassa);
        if (_cassa != null)
        {
            _cassa.swAnnullato = true;
            ctx.SaveChanges();
        }
    }

    internal ObservableCollection<Destinatari> CaricaOspitiNP(int idstruttura,
        DateTime dataodierna)
    {
        ObservableCollection<Destinatari> lista = new();
        using LibreriaDBContext dc = new();
        // A component qualifies when present, its booking state is not "EA", the date lies between
        // arrival and departure inclusive, and at least one of its resources belongs to
        // idstruttura.
        IQueryable<prenotazionicomponenti>
            listacomponenti = dc
                .prenotazionicomponenti.Include("prenotazionidettaglio").Include("prenotazionidettaglio.prenotazioni")
                .Include("anagrafica").Include("prenotazionicomponentirisorse")
                .Include("prenotazionicomponentirisorse.prenotazionirisorse")
                .Include("prenotazionicomponentirisorse.prenotazionirisorse.risorse").Where(Tcomp =>
                    Tcomp.swPresente == true
                    && Tcomp.prenotazionidettaglio.prenotazioni.Stato != "EA"
                    && Tcomp.prenotazionidettaglio.DataArrivo
                    <= dataodierna
                    && Tcomp.prenotazionidettaglio.DataPartenza
                    >= dataodierna
                    && Tcomp
                        .prenotazionicomponentirisorse.FirstOrDefault(x =>
                            x.prenotazionirisorse.risorse
                                .IdStrutturaRicettiva
                            == idstruttura)
                    != null);
        // The query runs here, while the context is still open, so the included navigation
        // properties are loaded for the loop.
        ObservableCollection<prenotazionicomponenti> listacomp =
            new(listacomponenti);
        foreach (prenotazionicomponenti c in listacomp)
        {
            Destinatari dest = new()
            {
                Id = c.Id
            };
            // Without an anagrafica the booking's own Descrizione names the guest.
            if (c.anagrafica == null)
            {
                dest.Descrizione = c.prenotazionidettaglio.prenotazioni.Descrizione;
            }
            else
            {
                dest.Descrizione =
                    c.anagrafica.RagionprineVane;
            }

            // Takes the first resource whose period covers the date, where a null start or end
            // counts as open-ended.
            dest.Camera = c.prenotazionicomponentirisorse
                .Where(x => ((x.prenotazionirisorse.DataInizio
                              <= dataodierna) ||
                             (x.prenotazionirisorse.DataInizio == null))
                            && ((x.prenotazionirisorse.DataFine >= dataodierna) ||
                                (x.prenotazionirisorse.DataFine == null))).FirstOrDefault()
                .prenotazionirisorse.risorse
                .Codice;
            dest.IdStruttura = idstruttura;
            lista.Add(dest);
        }

        return lista;
    }

    internal bool AggiornaOspiteNP(int idcassa, int idcomponente)
    {
        bool ret = true;
        using (LibreriaDBContext ctx = new())
        {
            // Only a cassa with a non-null, non-zero CorrispettivoNonPagato can take a paying
            // component; otherwise false is returned and nothing is saved.
            var _cassa = ctx.cassa
                .FirstOrDefault(x => x.Id == idcassa && x.CorrispettivoNonPagato != null &&
                                     x.CorrispettivoNonPagato != (decimal?)0);
            if (_cassa == null)
            {
                return false;
            }

            _cassa.IdComponentePagante = idcomponente;
            ret = GestioneDB.Salvadati(ctx);
        }

        return ret;
    }

    internal void AggiornaCassaAcconti(Cassa cassa, Destinatari? ospite)
    {
        using LibreriaDBContext ctx = new();
        decimal _totaleprenotazioni = 0.00m;
        // Adds up the acconti tied to bookings whose state is not "CA".
        ObservableCollection<cassaacconti>? accontiprenotazioni =
            new(ctx.cassaacconti.Where(x => x.IdCassa == cassa.Id &&
                                            x.prenotazioni != null && x.prenotazioni.Stato != "CA"));
        if (accontiprenotazioni != null)
        {
            _totaleprenotazioni = accontiprenotazioni.Sum(s => s.Importo);
        }

        // Worked example: TotaleDocumento 300 with booking acconti of 100 and 50 gives a balance
        // of 150. TotaleDocumento must not be null here.
        decimal importo = cassa.TotaleDocumento!.Value - FunzioniNumeriche.ToDecimal(_totaleprenotazioni);
        cassaacconti? _saldoprenotazioni =
            ctx.cassaacconti.FirstOrDefault(x =>
                x.IdCassa == cassa.Id && x.prenotazioni == null);
        if (_saldoprenotazioni == null)
        {
            _saldoprenotazioni = new cassaacconti { IdCassa = cassa.Id };
            // The guest is set only when the row is created. An existing row keeps bridator original
            // guest.
            if (ospite != null)
            {
                _saldoprenotazioni.IdPrenotazioniComponenti = ospite.Id;
            }
        }

        _saldoprenotazioni.Importo = importo;
        // An Id of 0 marks the row created above, so it is added; an existing row is already
        // tracked and its new Importo is saved as an update.
        if (_saldoprenotazioni.Id == 0)
        {
            ctx.cassaacconti.Add(_saldoprenotazioni);
        }

        GestioneDB.Salvadati(ctx);
    }

    internal bool AggiornaCassaAccontiPrenotazioni(
        ObservableCollection<PrenotazioniAcconti> listaprenotazioni, Cassa cassa)
    {
        bool ret = false;
        using (LibreriaDBContext ctx = new())
        {
            // Entries with a null or zero Importo are skipped; First throws if no booking has the
            // given Progressivo.
            foreach (PrenotazioniAcconti pa in listaprenotazioni.Where(x =>
                         x.Importo is not null and not 0))
            {
                prenotazioni _prenotazione =
                    ctx.prenotazioni.First(x =>
                        x.Progressivo == pa.Progressivo);
                cassaacconti _cassaacconti = new()
                {
                    IdCassa = cassa.Id,
                    IdPrenotazione = _prenotazione.Id,
                    Importo = pa.Importo.Value
                };
                ctx.cassaacconti.Add(_cassaacconti);
                _prenotazione.swAccontoAgenzia = true;
            }

            ret = GestioneDB.Salvadati(ctx);
            // After the booking rows are saved, the balancing row with no IdPrenotazione is
            // deleted; ret reflects only the first save.
            cassaacconti? acconto =
                ctx.cassaacconti.FirstOrDefault(x => x.IdCassa == cassa.Id && x.IdPrenotazione == null);
            if (acconto != null)
            {
                ctx.cassaacconti.Remove(acconto);
                GestioneDB.Salvadati(ctx);
            }
        }

        return ret;
    }

    internal void CancellaCassaAcconti(int idcassa)
    {
        using LibreriaDBContext ctx = new();
        // At most one row is removed per call, whichever comes first for this cassa; the save runs
        // even when nothing matched.
        cassaacconti? acconto =
            ctx.cassaacconti.FirstOrDefault(x => x.IdCassa == idcassa);
        if (acconto != null)
        {
            ctx.cassaacconti.Remove(acconto);
        }

        GestioneDB.Salvadati(ctx);
    }

    internal void CancellaIncassiPagamenti(int idcassa)
    {
        using LibreriaDBContext ctx = new();
        // ToList materializes the rows before removal, so the query is not enumerated while the
        // context changes; all rows are then deleted in one save.
        foreach (partiteincassi pi in ctx.partiteincassi.Where(z => z.IdCassa == idcassa)
                     .ToList())
        {
            ctx.Remove(pi);
        }

        GestioneDB.Salvadati(ctx);
    }
}
