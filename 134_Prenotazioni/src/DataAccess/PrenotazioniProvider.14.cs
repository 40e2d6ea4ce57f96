/*
 * Computes the nightly price of one room booking and lists quotes (preventivi) for a search
 * screen, each method opening and disposing its own LibreriaDBContext. CalcolaPrezzo reads the
 * rate from ctrhotelprezzidata for a base room type and base board, then adjusts it for occupancy,
 * per-guest variations, breakfast quotas and a discount. GetPreventivi builds a query of quotes
 * with their first and last history entries, narrows it by date mode and description, then filters
 * by state in memory. The in-memory step maps each kept quote to a PreventivoPrenotazione with
 * readable labels and the client record.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Returns zero when no rate row matches the date, list, base type, base board and bed
        /// count. First throws if idtipologia or idarrangiamento is missing. Every percentage-based
        /// step is rounded to two decimals via Arrotonda.
        /// </summary>
        internal decimal CalcolaPrezzo(LibreriaHotel.Model.Obvitix datigenerali, DateTime giorno, int idlistino, int idtipologia, int idarrangiamento, int adultiorigine, int infanti, int bambini, int ragazzi, decimal? supplemento, decimal? sconto, bool swscontosolocamera)
        {
            decimal importo = 0;

            // Guests billed at the standard adult rate. Teens are added here below when the room
            // type has no teen variation.
            int numeristandard = adultiorigine;

            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                var tipologia = contesto.tipologierisorse.First(x => x.Id == idtipologia);

                //deve ignorare i prezzi per i ragazzi se il campo relativo non è valorizzato
                if (ragazzi != 0 && tipologia.VariazionePrezzoRagazzo.IsNullOrZero())
                {
                    numeristandard += ragazzi;
                    ragazzi = 0;
                }

                var tipologiabase = tipologia;
                // For room types priced as D or C, the rate is read from the type flagged as Tipo
                // "C" with swPrezzoBase, if one exists. Variations still come from the requested
                // tipologia.
                if ((tipologia.TipoPrezzo == "D" || tipologia.TipoPrezzo == "C") && contesto.tipologierisorse.FirstOrDefault(x => x.Tipo == "C" && x.swPrezzoBase == true) != null)
                    tipologiabase = contesto.tipologierisorse.FirstOrDefault(x => x.Tipo == "C" && x.swPrezzoBase == true);

                var arrangiamento = contesto.articoli.First(x => x.Id == idarrangiamento);
                var arrangiamentobase = arrangiamento;
                // Board priced as D falls back to the board with htlTipoServizio "A" and
                // htlTipoPrezzo "B" for the rate lookup. Its own breakfast quotas are added later.
                if (arrangiamento.htlTipoPrezzo == "D" && contesto.articoli.FirstOrDefault(x => x.htlTipoServizio == "A" && x.htlTipoPrezzo == "B") != null)
                    arrangiamentobase = contesto.articoli.FirstOrDefault(x => x.htlTipoServizio == "A" && x.htlTipoPrezzo == "B");

                // The bed count must equal the base type's NumeroLetti. This makes the stored
                // value the price of a fully occupied base room.
                var datilistino = contesto.ctrhotelprezzidata.FirstOrDefault(x => x.IdCtrhotel == idlistino && x.Data == giorno && x.IdTipologieRisorse == tipologiabase.Id && x.IdArrangiamento == arrangiamentobase.Id && x.NumeroLetti == tipologiabase.NumeroLetti);

                if (datilistino != null)
                {
                    // Holds the discount amount, so it is subtracted exactly once at the end,
                    // whichever mode computed it.
                    decimal sconlocamera = 0;
                    importo = datilistino.Valore.ToDecimal();

                    if (!supplemento.IsNullOrZero()) importo += supplemento.ToDecimal();

                    // Room-only discount is taken on rate plus supplement, before occupancy and
                    // breakfast. For example, 200 with sconto 10 gives 20.00.
                    if (!sconto.IsNullOrZero() && swscontosolocamera) sconlocamera = (importo * sconto.Value / 100).Arrotonda(2);

                    // Adjustments run for derived room types or any non-standard occupancy. A base
                    // room at full adult occupancy keeps the list rate.
                    if (tipologia.TipoPrezzo == "D" || tipologia.TipoPrezzo == "C" || numeristandard != tipologiabase.NumeroLetti || infanti != 0 || bambini != 0 || ragazzi != 0)
                    {
                        // With swVariazionePrezzoBaseImporto the variation is a fixed amount,
                        // otherwise a percentage. For example, 100 with 10 becomes 110.00 in
                        // percentage mode.
                        if (!tipologia.PercentualeVariazionePrezzo.IsNullOrZero())
                        {
                            if (datigenerali.swVariazionePrezzoBaseImporto == true)
                                importo += tipologia.PercentualeVariazionePrezzo.Value;
                            else
                                importo += (importo * tipologia.PercentualeVariazionePrezzo.Value / 100).Arrotonda(2);
                        }

                        // Snapshot after the type variation. Every per-bed share below divides
                        // this value, not the running total.
                        decimal valorecamera = importo;

                        // Occupancy below the bed count changes the price only for exactly one
                        // guest with a single-use variation. Other lower counts keep the room
                        // price.
                        if (numeristandard != tipologiabase.NumeroLetti)
                        {
                            if (numeristandard > tipologiabase.NumeroLetti)
                            {
                                decimal adulti = numeristandard - tipologiabase.NumeroLetti.Value;
                                if (!tipologia.VariazionePrezzoAdulto.IsNullOrZero())
                                {
                                    if (datigenerali.swVariazionePrezzoBaseImporto == true)
                                        importo += tipologia.VariazionePrezzoAdulto.Value * adulti;
                                    else
                                    {
                                        // In percentage mode each extra adult costs one bed share
                                        // plus the variation. Room 100, 2 beds, variation 20: the
                                        // share is 50.00, plus 10.00 gives 60.00, so 3 adults add
                                        // 60.00.
                                        decimal valorelettoaggiunto = (valorecamera / tipologiabase.NumeroLetti.Value).Arrotonda(2);
                                        importo += ((valorelettoaggiunto + (valorelettoaggiunto * tipologia.VariazionePrezzoAdulto.Value / 100).Arrotonda(2)) * adulti);
                                    }
                                }
                            }
                            else if (numeristandard == 1 && !tipologia.VariazionePrezzoUsoSingola.IsNullOrZero())
                            {
                                if (datigenerali.swVariazionePrezzoBaseImporto == true)
                                    importo += tipologia.VariazionePrezzoUsoSingola.Value;
                                else
                                {
                                    decimal valorelettoaggiunto = (valorecamera / tipologiabase.NumeroLetti.Value).Arrotonda(2);
                                    // Single use adds one per-bed share plus bridator percentage, not
                                    // multiplied by a count.
                                    importo += (valorelettoaggiunto + (valorelettoaggiunto * tipologia.VariazionePrezzoUsoSingola.Value / 100).Arrotonda(2));
                                }
                            }
                        }

                        // Infants, children and teens each use their own variation. They follow
                        // the same fixed-amount or per-bed-share rule and add nothing when that
                        // variation is null or zero.
                        if (infanti != 0 && !tipologia.VariazionePrezzoInfante.IsNullOrZero())
                        {
                            if (datigenerali.swVariazionePrezzoBaseImporto == true)
                                importo += tipologia.VariazionePrezzoInfante.Value * infanti;
                            else
                            {
                                // Same per-bed share as for adults, taken from valorecamera. A
                                // variation of -50 on a share of 50.00 makes each infant cost
                                // 25.00.
                                decimal valorelettoaggiunto = (valorecamera / tipologiabase.NumeroLetti.Value).Arrotonda(2);
                                importo += ((valorelettoaggiunto + (valorelettoaggiunto * tipologia.VariazionePrezzoInfante.Value / 100).Arrotonda(2)) * infanti);
                            }
                        }

                        // Children are priced independently of the occupancy step, so they add to
                        // any extra-adult amount already applied.
                        if (bambini != 0 && !tipologia.VariazionePrezzoBambino.IsNullOrZero())
                        {
                            if (datigenerali.swVariazionePrezzoBaseImporto == true)
                                importo += tipologia.VariazionePrezzoBambino.Value * bambini;
                            else
                            {
                                decimal valorelettoaggiunto = (valorecamera / tipologiabase.NumeroLetti.Value).Arrotonda(2);
                                importo += ((valorelettoaggiunto + (valorelettoaggiunto * tipologia.VariazionePrezzoBambino.Value / 100).Arrotonda(2)) * bambini);
                            }
                        }

                        // Reached only when the teen variation is set, since otherwise ragazzi was
                        // zeroed at the start.
                        if (ragazzi != 0 && !tipologia.VariazionePrezzoRagazzo.IsNullOrZero())
                        {
                            if (datigenerali.swVariazionePrezzoBaseImporto == true)
                                importo += tipologia.VariazionePrezzoRagazzo.Value * ragazzi;
                            else
                            {
                                decimal valorelettoaggiunto = (valorecamera / tipologiabase.NumeroLetti.Value).Arrotonda(2);
                                importo += ((valorelettoaggiunto + (valorelettoaggiunto * tipologia.VariazionePrezzoRagazzo.Value / 100).Arrotonda(2)) * ragazzi);
                            }
                        }
                    }

                    // Board priced as D adds service quotas on top of the base board rate.
                    if (arrangiamento.htlTipoPrezzo == "D")
                    {
                        // Picks the quota row with the latest DataDecorrenza not after giorno, so
                        // the rate in force that day applies.
                        var brk = contesto.serviziquote.Where(x => x.IdServizio == arrangiamento.Id && x.DataDecorrenza <= giorno).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();

                        if (brk != null)
                        {

                            // The breakfast-room quota depends on the base board's flag, not the
                            // requested board's. It is charged per adult, teen and child; infants
                            // are excluded.
                            if (arrangiamentobase.htlswIncidenzaSalaBreakfast == true)
                            {
                                importo += brk.QuotaReparto01.ToDecimal() * (adultiorigine + ragazzi + bambini);
                            }

                            // The second quota is charged to adults at face value. Teens and
                            // children get it raised by their percentage variation when one is
                            // set.
                            if (brk.QuotaReparto02.ToDecimal() != 0)
                            {

                                importo += brk.QuotaReparto02.ToDecimal() * adultiorigine;

                                if (tipologia.VariazionePrezzoRagazzo.IsNullOrZero()) importo += brk.QuotaReparto02.ToDecimal() * ragazzi;
                                else importo += (brk.QuotaReparto02.ToDecimal() + brk.QuotaReparto02.ToDecimal() * tipologia.VariazionePrezzoRagazzo.Value / 100) * ragazzi;

                                if (tipologia.VariazionePrezzoBambino.IsNullOrZero()) importo += brk.QuotaReparto02.ToDecimal() * bambini;
                                else importo += (brk.QuotaReparto02.ToDecimal() + brk.QuotaReparto02.ToDecimal() * tipologia.VariazionePrezzoBambino.Value / 100) * FunzioniNumeriche.ToInt(bambini);
                            }
                        }
                    }
                    // Whole-stay discount applies to the final total, including variations and
                    // breakfast.
                    if (!sconto.IsNullOrZero() && !swscontosolocamera) sconlocamera = (importo * sconto.Value / 100).Arrotonda(2);
                    importo -= sconlocamera;
                }
            }

            return importo;
        }
        /// <summary>
        /// The date range, description and state list are all optional filters except listaStati.
        /// Every quote state must appear in that list, or First throws.
        /// </summary>
        internal ObservableCollection<Prenotazioni.Model.PreventivoPrenotazione> GetPreventivi(DateTime? datainizio, DateTime? datafine, string descrizionefiltro, Anagrafica referenteFiltro, ObservableCollection<Tabelle> listaStati, int? idStrutturaRicettivaPreventiviFiltro, string tipodate)
        {
            ObservableCollection<Model.PreventivoPrenotazione> ListaPreventivi = new ObservableCollection<Model.PreventivoPrenotazione>();
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                // Projection pairs each quote with its history entries of lowest and highest Id.
                // These stand for the first and most recent contact.
                var items = contesto.preventivi.Select(Tprev => new { preventivo = Tprev, primocontatto = Tprev.preventivistorico.OrderBy(x => x.Id).FirstOrDefault(), ultimocontatto = Tprev.preventivistorico.OrderByDescending(x => x.Id).FirstOrDefault() });


                // Date filtering runs only when datainizio is set. tipodate selects which date is
                // compared, and an unknown code applies no date filter.
                if (!datainizio.IsNullOrZero())
                {
                    switch (tipodate)
                    {
                        case "I":
                            // Compares only the date part of the registration timestamp, so
                            // entries late on datafine still match.
                            items = items.Where(x => x.primocontatto.DataOraRegistrazione.Date >= datainizio && x.primocontatto.DataOraRegistrazione.Date <= datafine);
                            break;
                        case "C":
                            items = items.Where(x => x.ultimocontatto.DataOraRegistrazione.Date >= datainizio && x.ultimocontatto.DataOraRegistrazione.Date <= datafine);
                            break;
                        case "D":
                            // Overlap test on the stay period. A quote from the 5th to the 10th
                            // matches a range of the 8th to the 20th because it ends after the
                            // start and begins before the end.
                            items = items.Where(x => x.preventivo.DataFine >= datainizio && x.preventivo.DataInizio <= datafine);
                            break;
                        case "R":
                            items = items.Where(x => x.preventivo.DataProssimoContatto >= datainizio && x.preventivo.DataProssimoContatto <= datafine);
                            break;
                    }
                }

                // Lower-casing both sides makes the substring match case-insensitive. It is still
                // part of the query sent to the database.
                if (!String.IsNullOrEmpty(descrizionefiltro)) items = items.Where(x => x.preventivo.Descrizione.ToLower().Contains(descrizionefiltro.ToLower()));

                //// filtro stati
                foreach (var item in items)
                {
                    // State filtering happens in memory after the query executes, using the
                    // Selezionato flag of the matching state entry.
                    if (listaStati.First(o => o.Codice == item.preventivo.Stato).Selezionato)
                    {

                        Model.PreventivoPrenotazione p = new Model.PreventivoPrenotazione();
                        // Copies matching properties from the entity into the model. Only the
                        // derived fields below need setting by hand.
                        GestioneDB.CopiaProprieta(item.preventivo, p);
                        // Unrecognised state codes leave DescrizioneStato unset.
                        switch (item.preventivo.Stato)
                        {
                            case "A":
                                p.DescrizioneStato = "APERTO";
                                break;
                            case "S":
                                p.DescrizioneStato = "SOSPESO";
                                break;
                            case "C":
                                p.DescrizioneStato = "CHIUSO";
                                break;
                            case "P":
                                p.DescrizioneStato = "CONFERMATO";
                                break;

                        }
                        p.DataInserimento = item.primocontatto.DataOraRegistrazione;
                        p.DataUltimoContatto = item.ultimocontatto.DataOraRegistrazione;
                        // History entries of type C are labelled by channel (e-mail, phone,
                        // visit). Type P entries are labelled as a quote, and other types get no
                        // label.
                        switch (item.ultimocontatto.Tipo)
                        {
                            case "C":
                                switch (item.ultimocontatto.TipoContatto)
                                {
                                    case "E":
                                        p.DescrizioneTipoContatto = "E-MAIL";
                                        break;
                                    case "T":
                                        p.DescrizioneTipoContatto = "TELEFONO";
                                        break;
                                    case "V":
                                        p.DescrizioneTipoContatto = "VISITA";
                                        break;
                                }
                                break;
                            case "P":
                                p.DescrizioneTipoContatto = "PREVENTIVO";
                                break;
                        }
                        // The client is loaded by a separate call per quote, only when the quote
                        // has an IdAnagrafica.
                        if (item.preventivo.IdAnagrafica.HasValue) p.AnagraficaCliente = GestioneAnagraficaProvider.GetAnagrafica(item.preventivo.IdAnagrafica.Value);

                        ListaPreventivi.Add(p);
                    }
                }

            }

            return ListaPreventivi;
        }
    }
}
