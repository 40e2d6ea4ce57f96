/*
 * Builds a year-over-year comparison of bookings for one accommodation structure, grouped into
 * StampaAnalisi rows keyed by channel, client and nation code. The booking query runs twice: once
 * for the requested period and reference date, filling the AC fields, and once for the same window
 * a year earlier, filling the AP fields of the same rows. For each booking, a PrenotazioniVVM
 * built over a shared PrenotazioniProvider turns booking details into charge components, and their
 * revenue is summed. A final pass computes absolute and percentage differences, and the rows are
 * returned ordered by channel and client.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.SqlTypes;
using System.Diagnostics;
using System.Linq;

namespace AnticipoPrenotazioni.DataAccess
{
    using AnticipoPrenotazioni.Model;

    public partial class AnticipoPrenotazioniProvider
    {
        /// <summary>
        /// Only bookings made on or before datariferimento are counted, so the result shows what
        /// was on the books at that date. Filters passed as null are ignored. For channel and
        /// market, an Id of zero also means no filter. The flags decide whether options and
        /// cancellations are left out, whether only stay revenue is counted, and whether
        /// commissions and per-guest quotas are taken out. giornianticipo and tipostampa are not
        /// read anywhere in this method.
        /// </summary>
        internal ObservableCollection<StampaAnalisi> CaricaDatiAnalisiNazioni(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro, Canali canalefiltro, Canali mercatofiltro, bool swescludiopzioni, DateTime datariferimento, int? giornianticipo, string tipostampa, bool swsolosoggiorno, bool swescludicancellate, bool swscorporocommissioni, bool swscorporoquote)
        {
            // The nation list is loaded once and used by both passes to fill DescrizioneNazione,
            // by matching CodiceCatastale.
            ObservableCollection<Comuni> abanazioni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();
            // The provider and viewmodel are created once and reused for every booking in both
            // passes. The viewmodel's ItemCorrente and ListaComponentiCalcolo are reset for each
            // booking before they are used.
            PrenotazioniProvider DB = new PrenotazioniProvider();
            PrenotazioniVVM viewmodel = new PrenotazioniVVM(DB);

            // A single accumulator for both passes. Each row is unique by the triple (IdCanale,
            // IdSoggetto, CodiceNazione).
            ObservableCollection<StampaAnalisi> listastampaanalisi = new ObservableCollection<StampaAnalisi>();

            // The query is enumerated lazily inside the foreach below, so all reading must happen
            // before this context is disposed.
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {     
                // Keeps bookings of the structure whose date range overlaps [datainizio, datafine]
                // at any point. For example, a booking from 28 June to 5 July overlaps a July
                // period.
                var par =
                    from Tpren in BRIRAFEN.prenotazioni
                    where Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio && Tpren.Stato != "CC" && Tpren.Stato != "LA"
                    select new
                    {
                        // Each booking is paired with its history record that has the highest Id,
                        // or null if it has none. The cancellation filter below reads that
                        // record's DataModifica.
                        prenotazione = Tpren,
                        storico = (from z in BRIRAFEN.storicoprenotazioni
                                   where z.IdPrentotazione == Tpren.Id
                                   orderby z.Id descending
                                   select z).FirstOrDefault()
                    };
                // With swescludiopzioni, a booking stays only if it has no expiry date or its
                // expiry is already past today. Options still open today are dropped.
                if (swescludiopzioni == true) par = par.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);
                // The client filter applies whenever a Clifor is given. Unlike channel and market,
                // an Id of zero is not treated as "all".
                if (cliforfiltro != null) par = par.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                if (canalefiltro != null && canalefiltro.Id != 0) par = par.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                if (mercatofiltro != null && mercatofiltro.Id != 0) par = par.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                // A cancelled booking is kept only if it was still live at the reference date: bridator
                // most recent history entry must be dated after datariferimento, and bridator
                // cancellation reason must not be "ER". With swescludicancellate every "CA"
                // booking is dropped. "CC" and "LA" are always excluded by the base query.
                if (swescludicancellate == true) par = par.Where(x => x.prenotazione.Stato != "CA");
                else par = par.Where(x => x.prenotazione.Stato != "CA" ||
                                          (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER")
                                                                        && x.storico != null && x.storico.DataModifica.Date > datariferimento));

                StampaAnalisi riga;
                Prenotazioni.Model.Prenotazioni itemcalcolo;
                decimal sconto;
                bool swcamere;
                // Enumerating par runs the database query. Each match then triggers its own full
                // load through GetPrenotazione.
                foreach (var rs in par)
                {
                    // Bookings made after the reference date are skipped, even though they overlap
                    // the period.
                    if (rs.prenotazione.DataPrenotazione <= datariferimento)
                    {
                        // The full booking, with details, rooms, types and charges, is reloaded by
                        // Progressivo. A null result skips the booking silently.
                        itemcalcolo = DB.GetPrenotazione(rs.prenotazione.Progressivo);
                        if (itemcalcolo != null)
                        {
                            // The viewmodel's calculation calls below work on this booking, so it
                            // must be set before them.
                            viewmodel.ItemCorrente = itemcalcolo;
                            sconto = 0;
                            // The commission rate starts from the client's htlCommissione and is
                            // replaced by the booking's own Commissione when that is non-zero. For
                            // example, client 10 and booking 15 gives 15, while client 10 and
                            // booking 0 gives 10. Without swscorporocommissioni, or without a
                            // client, the rate stays 0.
                            if (swscorporocommissioni == true && itemcalcolo.Clifor != null && (itemcalcolo.Commissione != null || itemcalcolo.Clifor.htlCommissione != null))
                            {
                                sconto = itemcalcolo.Clifor.htlCommissione.ToDecimal();
                                if (!itemcalcolo.Commissione.IsNullOrZero()) sconto = itemcalcolo.Commissione.ToDecimal();
                            }

                            // A booking counts only if at least one detail has rooms, room types
                            // or resources. Bookings with none of these add no row and no figures.
                            swcamere = false;
                            foreach (Prenotazioni.Model.Prenotazionidettaglio itemd in itemcalcolo.ListaDettaglio)
                            {
                                if (itemd.ListaCamere.Count() != 0) swcamere = true;
                                if (itemd.ListaTipologie.Count() != 0) swcamere = true;
                                if (itemd.ListaRisorse.Count() != 0) swcamere = true;
                            }

                            if (swcamere == true)
                            {
                                int idcanale = 0;
                                // A missing channel or client becomes 0, so such bookings are
                                // grouped under a key of 0.
                                if (itemcalcolo.IdCanale != null) idcanale = itemcalcolo.IdCanale.Value;
                                int idsoggetto = 0;
                                if (itemcalcolo.IdClifor != null) idsoggetto = itemcalcolo.IdClifor.Value;
                                // The nation code is empty when there is no client registry record
                                // or no ComuneLegale. A ComuneLegale that starts with "Z" is used
                                // as is. Any other non-empty value is grouped under the fixed code
                                // Z100.
                                string codicenazione = string.Empty;
                                if (itemcalcolo.AnagraficaCliente != null && !string.IsNullOrEmpty(itemcalcolo.AnagraficaCliente.ComuneLegale))
                                {
                                    if (itemcalcolo.AnagraficaCliente.ComuneLegale.StartsWith("Z") == true) codicenazione = itemcalcolo.AnagraficaCliente.ComuneLegale;
                                    else codicenazione = "Z100";
                                }

                                // The row for this key is reused when it exists, so bookings
                                // sharing channel, client and nation add into one row. In the
                                // second pass this is how last year's figures join this year's
                                // rows.
                                riga = listastampaanalisi.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.CodiceNazione == codicenazione);
                                if (riga == null)
                                {
                                    riga = new StampaAnalisi() { IdCanale = idcanale, IdSoggetto = idsoggetto, CodiceNazione = codicenazione };
                                    // The descriptions are filled only when a new row is created.
                                    // Each non-zero IdClifor must be found in listaclifor, because
                                    // First throws when nothing matches. The same holds for
                                    // IdCanale in listacanali.
                                    if (!itemcalcolo.IdClifor.IsNullOrZero()) 
                                    {
                                        riga.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                        riga.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                    }
                                    if (!itemcalcolo.IdCanale.IsNullOrZero()) riga.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                                    // A non-empty nation code must exist in abanazioni. This
                                    // includes the fixed Z100, because First throws when no
                                    // CodiceCatastale matches.
                                    if (!string.IsNullOrEmpty(codicenazione)) riga.DescrizioneNazione = abanazioni.First(x => x.CodiceCatastale == codicenazione).Descrizione;
                                    listastampaanalisi.Add(riga);
                                }

                                // A fresh component list for each booking keeps charges from
                                // earlier bookings out of the revenue loop below. That loop reads
                                // whatever the viewmodel calls leave in this list.
                                viewmodel.ListaComponentiCalcolo = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();
                                ObservableCollection<Prenotazioni.Model.Prenotazionirisorse> risorsecamere = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();
                                foreach (Prenotazioni.Model.Prenotazionidettaglio itemd in itemcalcolo.ListaDettaglio)
                                {
                                    // Despite the names, dataarrivo holds the last night
                                    // (departure minus one day) and datapartenza holds the first
                                    // night. Both are then clipped to the period.
                                    DateTime dataarrivo = itemd.DataPartenza.AddDays(-1);
                                    DateTime datapartenza = itemd.DataArrivo;
                                    if (datapartenza < datainizio) datapartenza = datainizio;
                                    if (dataarrivo > datafine) dataarrivo = datafine;

                                    // The nights of this detail that fall inside the period. For
                                    // example, arrival 28 June and departure 5 July, in a 1 to 31
                                    // July period, clip to 1 July through 4 July, so 3 + 1 = 4
                                    // nights.
                                    int quantita = (dataarrivo.Subtract(datapartenza).Days + 1) * 1;
                                    // Only room entries with no start date, or starting on the
                                    // detail's arrival day, are counted. Rooms beginning later in
                                    // the stay add nothing here.
                                    foreach (Prenotazioni.Model.Prenotazionirisorse itemr in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                                    {
                                        viewmodel.EffettuaEntrataOspiti(itemd, itemr.NumeroOspiti, datainizio, datafine);

                                        // Each room adds its nights, and presences are guests
                                        // times nights. For example, 2 guests over 4 nights add 4
                                        // to CamereAC and 8 to PresenzeAC.
                                        riga.CamereAC += quantita;
                                        riga.PresenzeAC += itemr.NumeroOspiti * quantita;

                                        // When swscorporoquote is set, the quota calculation is
                                        // run per room on the same shared list and key. The false
                                        // argument is what the second pass passes as true.
                                        if (swscorporoquote == true)
                                            ScorporoQuoteAnalisiNazioni(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, listastampaanalisi,
                                                                        itemr.NumeroOspiti, false, idcanale, idsoggetto, codicenazione);

                                    }
                                    foreach (Prenotazioni.Model.Prenotazionitipologie itemp in itemd.ListaTipologie)
                                    {
                                        // Room types without a guest count are skipped entirely.
                                        // They add neither nights nor presences.
                                        if (!itemp.NumeroOspiti.IsNullOrZero())
                                        {
                                            for (int ciclo = 0; ciclo < itemp.Quantita; ciclo++)
                                            {
                                                // The viewmodel gets one call per unit, with the
                                                // guests split by integer division. For example, 5
                                                // guests over 2 units gives 2 per call. The presence
                                                // count below still uses the full 5.
                                                int ospiti = itemp.NumeroOspiti.Value / itemp.Quantita;
                                                viewmodel.EffettuaEntrataOspiti(itemd, ospiti, datainizio, datafine);

                                                if (swscorporoquote == true)
                                                    ScorporoQuoteAnalisiNazioni(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, listastampaanalisi,
                                                                                ospiti, false, idcanale, idsoggetto, codicenazione);
                                            }
                                            // Room-nights are units times nights, and presences
                                            // are the total guests times nights. For example, 2
                                            // units, 5 guests and 3 nights add 6 and 15.
                                            riga.CamereAC += itemp.Quantita * quantita;
                                            riga.PresenzeAC += itemp.NumeroOspiti.Value * quantita;
                                        }
                                    }

                                    // gestisce i forfait
                                    foreach (Prenotazioni.Model.Prenotazioniaddebiti itema in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                    {
                                        // Flat-rate charges (type "F") of the detail are handed to
                                        // the viewmodel with the period bounds.
                                        viewmodel.EffettuaForfait(itemd, itema, datainizio, datafine);
                                    }

                                }

                                // Revenue comes from the charge components the viewmodel built for
                                // this booking, not from the booking's own charge list.
                                foreach (Prenotazionicomponenti itemc in viewmodel.ListaComponentiCalcolo)
                                {
                                    foreach (Addebiti itemp in itemc.ListaAddebiti)
                                    {
                                        // Only charges delivered within the period count. The
                                        // bounds are inclusive.
                                        if (itemp.DataErogazione >= datainizio && itemp.DataErogazione <= datafine)
                                        {
                                            // A charge reaches ProdottoAC only if its service type
                                            // is "A" or its department has swRicavoMedioSoggiorno
                                            // set.
                                            if (swsolosoggiorno == false || itemp.Servizio.htlTipoServizio == "A" || itemp.Reparto.swRicavoMedioSoggiorno == true)
                                            {
                                                // The net unit value is multiplied by Quantita. A
                                                // Quantita of zero is treated as a single unit
                                                // rather than zeroing the value. For example, value
                                                // 120, discount 20 and quantity 2 gives 200.
                                                decimal valore = itemp.Valore - itemp.Sconto;
                                                if (itemp.Quantita != 0) valore = valore * itemp.Quantita;
                                                if (itemp.Servizio.htlTipoServizio == "A" || itemp.Reparto.swRicavoMedioSoggiorno == true)
                                                {
                                                    if (sconto != 0)
                                                    {
                                                        // The commission is taken out as a percentage
                                                        // rounded to two decimals. For example, 200 at 15
                                                        // gives 30.00, leaving 170.00.
                                                        decimal ipercomm = FunzioniNumeriche.Arrotonda(valore * sconto / 100, 2);
                                                        valore = valore - ipercomm;
                                                    }
                                                    riga.ProdottoAC += valore;
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }

                }
            }


            // Shift the period and the reference date back one year so the second pass reads the
            // same window a year earlier. For example, 1 to 31 July with reference 15 March
            // becomes the same dates a year before. Both passes write into the same
            // listastampaanalisi, so last year's figures land in the AP fields of the rows already
            // keyed by channel, client and nation. A combination found only last year gets a new
            // row with bridator AC fields left at zero.
            datainizio = datainizio.AddYears(-1);
            datafine = datafine.AddYears(-1);
            datariferimento = datariferimento.AddYears(-1);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var par =
                    from Tpren in BRIRAFEN.prenotazioni
                    where Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio && Tpren.Stato != "CC" && Tpren.Stato != "LA"
                    select new
                    {
                        prenotazione = Tpren,
                        storico = (from z in BRIRAFEN.storicoprenotazioni
                                   where z.IdPrentotazione == Tpren.Id
                                   orderby z.Id descending
                                   select z).FirstOrDefault()
                    };
                // The same filters are applied again. Here the cancellation test uses the
                // reference date already moved back a year.
                if (swescludiopzioni == true) par = par.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);
                if (cliforfiltro != null) par = par.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                if (canalefiltro != null && canalefiltro.Id != 0) par = par.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                if (mercatofiltro != null && mercatofiltro.Id != 0) par = par.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                if (swescludicancellate == true) par = par.Where(x => x.prenotazione.Stato != "CA");
                else par = par.Where(x => x.prenotazione.Stato != "CA" ||
                                          (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER")
                                                                        && x.storico != null && x.storico.DataModifica.Date > datariferimento));


                StampaAnalisi riga;
                Prenotazioni.Model.Prenotazioni itemcalcolo;
                decimal sconto;
                bool swcamere;
                foreach (var rs in par)
                {
// This writes each booking's Progressivo to the debug listeners. Debug calls are compiled only
// into debug builds.
Debug.WriteLine(rs.prenotazione.Progressivo);
                    // The shifted reference date applies, so last year's bookings count only if
                    // made by the same day a year earlier.
                    if (rs.prenotazione.DataPrenotazione <= datariferimento)
                    {
                        itemcalcolo = DB.GetPrenotazione(rs.prenotazione.Progressivo);
                        if (itemcalcolo != null)
                        {
                            viewmodel.ItemCorrente = itemcalcolo;
                            sconto = 0;
                            if (swscorporocommissioni == true && itemcalcolo.Clifor != null && (itemcalcolo.Commissione != null || itemcalcolo.Clifor.htlCommissione != null))
                            {
                                sconto = itemcalcolo.Clifor.htlCommissione.ToDecimal();
                                if (!itemcalcolo.Commissione.IsNullOrZero()) sconto = itemcalcolo.Commissione.ToDecimal();
                            }

                            swcamere = false;
                            foreach (Prenotazioni.Model.Prenotazionidettaglio itemd in itemcalcolo.ListaDettaglio)
                            {
                                if (itemd.ListaCamere.Count() != 0) swcamere = true;
                                if (itemd.ListaTipologie.Count() != 0) swcamere = true;
                                if (itemd.ListaRisorse.Count() != 0) swcamere = true;
                            }

                            if (swcamere == true)
                            {
                                int idcanale = 0;
                                if (itemcalcolo.IdCanale != null) idcanale = itemcalcolo.IdCanale.Value;
                                int idsoggetto = 0;
                                if (itemcalcolo.IdClifor != null) idsoggetto = itemcalcolo.IdClifor.Value;
                                string codicenazione = string.Empty;
                                if (itemcalcolo.AnagraficaCliente != null && !string.IsNullOrEmpty(itemcalcolo.AnagraficaCliente.ComuneLegale))
                                {
                                    if (itemcalcolo.AnagraficaCliente.ComuneLegale.StartsWith("Z") == true) codicenazione = itemcalcolo.AnagraficaCliente.ComuneLegale;
                                    else codicenazione = "Z100";
                                }

                                // Matching on the same triple makes last year's figures land in
                                // this year's row for that channel, client and nation.
                                riga = listastampaanalisi.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.CodiceNazione == codicenazione);
                                if (riga == null)
                                {
                                    riga = new StampaAnalisi() { IdCanale = idcanale, IdSoggetto = idsoggetto, CodiceNazione = codicenazione };
                                    if (!itemcalcolo.IdClifor.IsNullOrZero())
                                    {
                                        riga.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                        riga.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                    }
                                    if (!itemcalcolo.IdCanale.IsNullOrZero()) riga.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                                    if (!string.IsNullOrEmpty(codicenazione)) riga.DescrizioneNazione = abanazioni.First(x => x.CodiceCatastale == codicenazione).Descrizione;
                                    listastampaanalisi.Add(riga);
                                }

                                viewmodel.ListaComponentiCalcolo = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();
                                ObservableCollection<Prenotazioni.Model.Prenotazionirisorse> risorsecamere = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();
                                foreach (Prenotazioni.Model.Prenotazionidettaglio itemd in itemcalcolo.ListaDettaglio)
                                {
                                    DateTime dataarrivo = itemd.DataPartenza.AddDays(-1);
                                    DateTime datapartenza = itemd.DataArrivo;
                                    if (datapartenza < datainizio) datapartenza = datainizio;
                                    if (dataarrivo > datafine) dataarrivo = datafine;

                                    int quantita = (dataarrivo.Subtract(datapartenza).Days + 1) * 1;
                                    foreach (Prenotazioni.Model.Prenotazionirisorse itemr in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                                    {
                                        viewmodel.EffettuaEntrataOspiti(itemd, itemr.NumeroOspiti, datainizio, datafine);

                                        // This mirrors the first pass but writes to the AP fields.
                                        riga.CamereAP += quantita;
                                        riga.PresenzeAP += itemr.NumeroOspiti * quantita;

                                        // The true flag is the only difference from the first
                                        // pass's quota call.
                                        if (swscorporoquote == true)
                                            ScorporoQuoteAnalisiNazioni(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, listastampaanalisi,
                                                                        itemr.NumeroOspiti, true, idcanale, idsoggetto, codicenazione);

                                    }
                                    foreach (Prenotazioni.Model.Prenotazionitipologie itemp in itemd.ListaTipologie)
                                    {
                                        if (!itemp.NumeroOspiti.IsNullOrZero())
                                        {
                                            for (int ciclo = 0; ciclo < itemp.Quantita; ciclo++)
                                            {
                                                int ospiti = itemp.NumeroOspiti.Value / itemp.Quantita;
                                                viewmodel.EffettuaEntrataOspiti(itemd, ospiti, datainizio, datafine);

                                                if (swscorporoquote == true)
                                                    ScorporoQuoteAnalisiNazioni(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, listastampaanalisi,
                                                                                ospiti, true, idcanale, idsoggetto, codicenazione);
                                            }

                                            // This uses the same unit and presence arithmetic as
                                            // the current-year pass.
                                            riga.CamereAP += itemp.Quantita * quantita;
                                            riga.PresenzeAP += itemp.NumeroOspiti.Value * quantita;
                                        }
                                    }

                                    // gestisce i forfait
                                    foreach (Prenotazioni.Model.Prenotazioniaddebiti itema in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                    {
                                        viewmodel.EffettuaForfait(itemd, itema, datainizio, datafine);
                                    }

                                }

                                foreach (Prenotazionicomponenti itemc in viewmodel.ListaComponentiCalcolo)
                                {
                                    foreach (Addebiti itemp in itemc.ListaAddebiti)
                                    {
                                        if (itemp.DataErogazione >= datainizio && itemp.DataErogazione <= datafine)
                                        {
                                            if (swsolosoggiorno == false || itemp.Servizio.htlTipoServizio == "A" || itemp.Reparto.swRicavoMedioSoggiorno == true)
                                            {
                                                decimal valore = itemp.Valore - itemp.Sconto;
                                                if (itemp.Quantita != 0) valore = valore * itemp.Quantita;
                                                if (itemp.Servizio.htlTipoServizio == "A" || itemp.Reparto.swRicavoMedioSoggiorno == true)
                                                {
                                                    if (sconto != 0)
                                                    {
                                                        decimal ipercomm = FunzioniNumeriche.Arrotonda(valore * sconto / 100, 2);
                                                        valore = valore - ipercomm;
                                                    }
                                                    // Last year's stay revenue goes into the AP total
                                                    // after the same commission deduction.
                                                    riga.ProdottoAP += valore;
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }

                }
            }


            // Runs after both passes, so every row has both its AC and AP totals.
            foreach (StampaAnalisi rigasa in listastampaanalisi)
            {
                // The differences are current minus last year. A negative value means this year is
                // lower.
                rigasa.DifferenzaProdotto = rigasa.ProdottoAC - rigasa.ProdottoAP;
                rigasa.DifferenzaCamere = rigasa.CamereAC - rigasa.CamereAP;
                rigasa.DifferenzaPresenze = rigasa.PresenzeAC - rigasa.PresenzeAP;
                // The percentage change is AC over AP, rounded to two decimals, minus 100. For
                // example, 110 against 100 gives 10.00. With no AP but some AC it is set to 100.
                // With both zero it is not assigned here.
                if (rigasa.ProdottoAP != 0) rigasa.PercentualeDifferenzaProdotto = FunzioniNumeriche.Arrotonda(rigasa.ProdottoAC * 100 / rigasa.ProdottoAP, 2) - 100;
                else if (rigasa.ProdottoAC != 0) rigasa.PercentualeDifferenzaProdotto = 100;
                // The casts make the room and presence ratios decimal divisions, rounded to two
                // decimals like the revenue one.
                if (rigasa.CamereAP != 0) rigasa.PercentualeDifferenzaCamere = FunzioniNumeriche.Arrotonda((decimal)rigasa.CamereAC * 100 / (decimal)rigasa.CamereAP, 2) - 100;
                else if (rigasa.CamereAC != 0) rigasa.PercentualeDifferenzaCamere = 100;
                if (rigasa.PresenzeAP != 0) rigasa.PercentualeDifferenzaPresenze = FunzioniNumeriche.Arrotonda((decimal)rigasa.PresenzeAC * 100 / (decimal)rigasa.PresenzeAP, 2) - 100;
                else if (rigasa.PresenzeAC != 0) rigasa.PercentualeDifferenzaPresenze = 100;
            }

            // Rows are sorted by channel, then client. Rows sharing both keep their insertion
            // order, since OrderBy is stable. The sorted copy is returned, not the accumulator.
            ObservableCollection<StampaAnalisi> listaordinata = new ObservableCollection<StampaAnalisi>(listastampaanalisi.OrderBy(o => o.IdCanale).ThenBy(o => o.IdSoggetto));

            return listaordinata;
        }

    }

}
