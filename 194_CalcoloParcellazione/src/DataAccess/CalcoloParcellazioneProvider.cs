/*
 * Reads and writes a practice's fee notes (parcella) and their movements. Each method that queries
 * the database opens its own LibreriaDBContext in a using block, so no tracked entity is shared
 * between calls. CalcoloParcella gathers each client's movements for a billing period: flat fee,
 * payslips, delegations and pending manual entries. It then builds a note whose taxable, VAT,
 * pension, withholding and 770 totals are derived from those lines. EmettiFattura later gives a
 * note an invoice number, a receivable, a certificate and a tax row, and CancellaFatture removes
 * exactly those again. The remaining methods load lists and print text for the interface and copy
 * edited values back.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using Microsoft.EntityFrameworkCore;
using static Libreria.GestioneTabelle.GestoreTabelle;
using CalcoloParcellazione.Model;
using LibreriaPaghe.Model;

namespace CalcoloParcellazione.DataAccess
{
    public partial class CalcoloParcellazioneProvider
    {
        public CalcoloParcellazioneProvider()
        {
        }

        /// <summary>
        /// legge tutte le unita di misura
        /// </summary>
        internal ObservableCollection<Tabelle> GetUnitadiMisura()
        {

            // The ObservableCollection is built inside the using block, so the query runs while
            // BRIRAFEN is still open; enumerating it after the context is disposed would throw.
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                return new ObservableCollection<Tabelle>(from unita in BRIRAFEN.unitamisure
                                                         orderby unita.Descrizione
                                                         select new Tabelle
                                                         {
                                                             Id = unita.Id,
                                                             Codice = unita.Codice,
                                                             Descrizione = unita.Descrizione
                                                         });
            }
        }

        /// <summary>
        /// Lists company idazienda's articles that have a TipoServizioParcellazione, sorted by
        /// description; articles without that type are not fee-note services. A missing unit of
        /// measure becomes 0, and the VAT rate and withholding flag are read through the article's
        /// codiciiva link.
        /// </summary>
        internal ObservableCollection<Model.Articoli> GetServizi(System.Int16 idazienda)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                return new ObservableCollection<Model.Articoli>(from articoli in BRIRAFEN.articoli
                                                                where articoli.TipoServizioParcellazione != null && articoli.IdAziende == idazienda
                                                                orderby articoli.Descrizione
                                                                select (new Model.Articoli
                                                                {
                                                                    Codice = articoli.Codice,
                                                                    CodiceIva = articoli.CodiceIva,
                                                                    Descrizione = articoli.Descrizione,
                                                                    DescrizioneAggiuntiva = articoli.DescrizioneAggiuntiva,
                                                                    IdAziende = articoli.IdAziende,
                                                                    Id = articoli.Id,
                                                                    IdUnitaMisura = articoli.IdUnitaMisura ?? 0,
                                                                    PrezzoVendita = articoli.PrezzoVendita,
                                                                    TipoServizioParcellazione = articoli.TipoServizioParcellazione,
                                                                    AliquotaIva = articoli.codiciiva.Aliquota,
                                                                    swCalcoloRitenuta = articoli.codiciiva.swCalcoloRitenuta

                                                                }
                    ));

            }
        }

        /// <summary>
        /// Recomputes the notes of month MeseParcellazione/AnnoParcellazione for the clients of
        /// StudioCorrente, or only for ClienteFiltro when it is not null. A client whose note for
        /// that month already has an invoice number is skipped. An unbilled note is deleted and
        /// rebuilt. A client whose billing type closes no period in that month gets no note. Each
        /// client's note is saved through GestioneDB.Salvadati before the next client is handled.
        /// </summary>
        internal void CalcoloParcella(Studio StudioCorrente, Cliente ClienteFiltro, int MeseParcellazione, int AnnoParcellazione, DateTime DataCalcolo)
        {
            // Divisor that turns a VAT rate given in percent into a factor: a line of 200 with
            // Aliquota 22 adds 200 * 22 / 100 = 44 to ImpostaIva.
            int nralign = 100;
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // Month key in yyyymm form, year * 100 + month, so month 3 gives yyyy03. The same
                // key is stored in parcella.MeseCalcolo and is used to find the note that gets
                // replaced.
                var mesecalcolo = AnnoParcellazione * 100 + MeseParcellazione;
                // Services of the practice's own company (StudioCorrente.IdAzienda) that have a
                // fee-note type; the join keeps only articles whose CodiceIva matches a VAT code.
                var prodserv = BRIRAFEN.articoli.Join(BRIRAFEN.codiciiva, art => art.CodiceIva, codiva => codiva.Codice, (articoli, codiva) => new { articoli, codiva }).Where(x => x.articoli.IdAziende == StudioCorrente.IdAzienda && x.articoli.TipoServizioParcellazione != null).Select(x => x.articoli);
                // The query is materialized once here, so each movement later resolves bridator service
                // from memory instead of with a new query.
                var listaServizi = new ObservableCollection<Libreria.Model.articoli>(prodserv);
                // Selects the clients billed by this practice. A company qualifies if it is
                // registered under the practice with no "PARCELLA" assignment anywhere, or if it
                // is assigned to this practice for "PARCELLA". The join drops companies without
                // aziendeparcellazione data. oldparc is the note already stored for this month, or
                // null. ToList runs the query now, before the loop starts removing and adding
                // notes in the same context.
                var aziendeall = BRIRAFEN.aziende.Join(BRIRAFEN.aziendeparcellazione, aziende => aziende.Id, datiparcellazione => datiparcellazione.IdAzienda, (aziende, datiparcellazione) => new { aziende, datiparcellazione })
                    .Where(
                            y => ((y.aziende.Studio == StudioCorrente.Id &&
                            y.aziende.aziendestudio.FirstOrDefault(x => x.Utilizzo == "PARCELLA") == null) ||
                            y.aziende.aziendestudio.FirstOrDefault(x => x.Utilizzo == "PARCELLA" && x.IdStudio == StudioCorrente.Id) != null) &&
                            (ClienteFiltro == null || y.aziende.Id == ClienteFiltro.Id)
                    )
                    .Select
                                (aziende => new { azienda = aziende.aziende, datiparcellazione = aziende.datiparcellazione, oldparc = BRIRAFEN.parcella.FirstOrDefault(x => x.IdAzienda == StudioCorrente.IdAzienda && x.IdCliente == aziende.aziende.Id && x.MeseCalcolo == mesecalcolo) })
                    .ToList();

                // Practice-wide settings naming the services used for the flat fee, payslips and
                // delegations. When none exist an empty record is used, so those service ids are
                // null and only pending manual movements can reach a note.
                var datigenerali = BRIRAFEN.dgparcellazione.FirstOrDefault(x => x.IdAzienda == StudioCorrente.IdAzienda);
                // 770 data of the practice's registry, with its VAT code; its Aliquota is used
                // further down for the VAT on study expenses and as the starting rate for the
                // pension contribution.
                var dati770 = BRIRAFEN.anagraficadati770.Include(x => x.codiciiva).FirstOrDefault(x => x.IdAnagrafica == StudioCorrente.IdAnagrafica);
                if (datigenerali == null)
                    datigenerali = new Libreria.Model.dgparcellazione();

                foreach (var item in aziendeall)
                {
                    // Collects this client's movements: the generated ones from CreaMovimento, and
                    // later the manual ones that are not yet on any note.
                    List<Libreria.Model.movimentiparcellazione> ListaMovimenti = new List<Libreria.Model.movimentiparcellazione>();
                    var oldparc = item.oldparc;
                    bool swcalcolo = true;
                    // An unbilled note is deleted and saved first, and the order matters. Its
                    // manual movements get IdParcella null, so the pending-movements query further
                    // down picks them up again. Its generated movements are removed, since they
                    // are rebuilt. A note that already has an invoice number blocks the client for
                    // this month.
                    if (oldparc != null)
                    {
                        //la parcella non è stata ancora fatturata e la cancello
                        if (oldparc.NumeroFattura == null)
                        {
                            foreach (var movimenti in BRIRAFEN.movimentiparcellazione.Where(x => x.IdParcella == oldparc.Id))
                            {
                                if (movimenti.swManuale == false)
                                    BRIRAFEN.movimentiparcellazione.Remove(movimenti);
                                else
                                    movimenti.IdParcella = null;
                            }
                            BRIRAFEN.parcella.Remove(oldparc);
                            GestioneDB.Salvadati(BRIRAFEN);
                        }
                        else
                            swcalcolo = false;
                    }
                    if (swcalcolo)
                    {
                        // The billing type defaults to "A" (yearly) and takes the client's
                        // TipoFatturazione when the company has billing data.
                        var tipoparc = "A";
                        if (item.azienda.aziendeparcellazione != null)
                            tipoparc = item.datiparcellazione.TipoFatturazione;
                        // meseinizio and mesefine come back as yyyymm bounds. False means this
                        // month does not close the client's period, so the client gets no note; a
                        // quarterly client in month 5 is an example.
                        if (!calcoloperiodo(tipoparc, MeseParcellazione, AnnoParcellazione, out var meseinizio, out var mesefine))
                            continue;


                        // Builds the period label added to each generated movement's description.
                        // With mesefine yyyy06: "M" gives "MESE DI " + month name + " yyyy", "B"
                        // gives "BIMESTRE 3/yyyy", "T" gives "TRIMESTRE 2/yyyy", "S" gives
                        // "SEMESTRE 1/yyyy", and "A" gives "ANNO yyyy".
                        string perscompenso = string.Empty;
                        switch (item.datiparcellazione.TipoFatturazione)
                        {
                            case "M":
                                perscompenso += "MESE DI " + Libreria.InfoGlobali.DescrizioneMese(mesefine % 100) + " ";
                                break;
                            case "B":
                                var b = (mesefine % 100) / 2;
                                perscompenso += "BIMESTRE " + b.ToString("0") + "/";
                                break;
                            case "T":
                                var t = (mesefine % 100) / 3;
                                perscompenso += "TRIMESTRE " + t.ToString("0") + "/";
                                break;
                            case "S":
                                var s = (mesefine % 100) / 6;
                                perscompenso += "SEMESTRE " + s.ToString("0") + "/";
                                break;
                            case "A":
                                perscompenso += "ANNO ";
                                break;
                        }
                        perscompenso += AnnoParcellazione.ToString("0000");

                        //compenso forfettario
                        if (datigenerali.IdServizioCompenso != null && item.datiparcellazione.CompensoForfettario != null)
                            ListaMovimenti.Add(CreaMovimento(StudioCorrente.IdAzienda,
                                item.azienda.Id,
                                DataCalcolo,
                                datigenerali.IdServizioCompenso.Value,
                                1,
                                item.datiparcellazione.CompensoForfettario.Value,
                                datigenerali.articoli_IdServizioCompenso.Descrizione + " " + perscompenso));


                        //compenso cedolino paga a pezzo di foglio paga
                        int nrcedolini;
                        // Payslips of the whole period. This count is the quantity when the client
                        // has a flat price per payslip; with a price list it is recounted month by
                        // month below.
                        nrcedolini = ContaCedolini(item.azienda.Id, meseinizio, mesefine, item.datiparcellazione.swEscludiMensAggiuntive);
                        if (datigenerali.IdServizioCedoliniPaga != null && item.datiparcellazione.CompensoCedolinoPaga != null)
                        {
                            if (nrcedolini > 0)
                                ListaMovimenti.Add(CreaMovimento(StudioCorrente.IdAzienda,
                                    item.azienda.Id,
                                    DataCalcolo,
                                    datigenerali.IdServizioCedoliniPaga.Value,
                                    nrcedolini,
                                    item.datiparcellazione.CompensoCedolinoPaga.Value,
                                    datigenerali.articoli_IdServizioCedoliniPaga.Descrizione + " " + perscompenso));
                        }
                        else
                        {
                            // Without a flat payslip price, the client's price list (IdListino)
                            // sets the charge. One movement is made per month of the period,
                            // labelled with that month and its year.
                            if (datigenerali.IdServizioCedoliniPaga != null && item.datiparcellazione.IdListino != null)
                            {
                                //calcolo per soli di una azienda
                                for (int m = meseinizio; m <= mesefine; m++)
                                {
                                    //reperisce il nr di cedolini del mese di elaborazione
                                    nrcedolini = ContaCedolini(item.azienda.Id, m, m, item.datiparcellazione.swEscludiMensAggiuntive);
                                    // Month label from the loop key: m = yyyy05 gives "MESE DI " +
                                    // the name of month 5 + " yyyy".
                                    string perscompenso2 = "MESE DI " + Libreria.InfoGlobali.DescrizioneMese((m % 100)) + " " + ((int)(m / 100)).ToString();
                                    // With tiers enabled, each band is charged at bridator own price.
                                    // finoappre holds the upper limit of the previous band.
                                    if (item.datiparcellazione.swListinoScaglioni == true)
                                    {
                                        // Worked case: bands FinoA 10 at price 5, 30 at 4 and 100
                                        // at 3, with 25 payslips. Band 10: 25 - 10 + 0 = 15 > 0,
                                        // so 10 * 5 = 50 is added, 15 payslips remain and
                                        // finoappre becomes 10. Band 30: 15 - 30 + 10 = -5, so the
                                        // remaining 15 * 4 = 60 is added and the loop stops. The
                                        // total is 110, written as one movement of quantity 1.
                                        decimal totcompensi = 0;
                                        int finoappre = 0;
                                        foreach (var tsca in BRIRAFEN.dettagliolistinoparcella.Where(Tsca => Tsca.IdTestata ==
                                                item.datiparcellazione.IdListino)
                                            .OrderBy(Tsca => Tsca.FinoA))
                                        {
                                            var cedolinireali = (nrcedolini - tsca.FinoA + finoappre);
                                            if (cedolinireali > 0)
                                            {
                                                totcompensi += (tsca.FinoA - finoappre) * tsca.Prezzo.ToDecimal();
                                            }
                                            else
                                            {
                                                totcompensi += nrcedolini * tsca.Prezzo.ToDecimal();
                                                break;
                                            }
                                            // Takes the band's width off the count and raises the
                                            // lower limit. With 120 payslips and the bands above,
                                            // the loop ends after band 100 with 20 payslips left
                                            // unpriced.
                                            nrcedolini = nrcedolini - (tsca.FinoA - finoappre);
                                            finoappre = tsca.FinoA;
                                        }
                                        // Zero payslips give 0 * price in the first band and stop
                                        // the loop, so a month without payslips adds no movement.
                                        if (totcompensi != 0)
                                            ListaMovimenti.Add(CreaMovimento(StudioCorrente.IdAzienda,
                                                item.azienda.Id,
                                                DataCalcolo,
                                                datigenerali.IdServizioCedoliniPaga.Value,
                                                1,
                                                totcompensi,
                                                datigenerali.articoli_IdServizioCedoliniPaga.Descrizione + " " + perscompenso2));
                                    }
                                    else
                                    {
                                        // Flat list: the first band whose FinoA covers the month's
                                        // count prices all of that month's payslips. For example,
                                        // 25 payslips with bands 10, 30 and 100 take band 30's
                                        // price. A count above every band finds no band and adds
                                        // no movement.
                                        var dettaglio = BRIRAFEN.dettagliolistinoparcella.Where(Tsca => Tsca.IdTestata ==
                                                item.datiparcellazione.IdListino && Tsca.FinoA >= nrcedolini)
                                            .OrderBy(Tsca => Tsca.FinoA)
                                            .FirstOrDefault();
                                        if (dettaglio != null)
                                        {
                                            if (nrcedolini > 0)
                                                ListaMovimenti.Add(CreaMovimento(StudioCorrente.IdAzienda,
                                                    item.azienda.Id,
                                                    DataCalcolo,
                                                    datigenerali.IdServizioCedoliniPaga.Value,
                                                    nrcedolini,
                                                    dettaglio.Prezzo.ToDecimal(),
                                                    datigenerali.articoli_IdServizioCedoliniPaga.Descrizione + " " + perscompenso2));
                                        }
                                    }
                                }
                            }
                        }
                        //compenso deleghe
                        if (datigenerali.IdServizioDeleghe != null && !item.datiparcellazione.CompensoDelega.IsNullOrZero())
                        {
                            // Counts the delegations in the whole period; with swDelegaUnica, any
                            // non-zero count becomes 1.
                            var totdelege = 0;
                            totdelege = ContaDeleghe(item.azienda.Id, meseinizio, mesefine);
                            if (item.datiparcellazione.swDelegaUnica == true && totdelege != 0)
                                totdelege = 1;
                            if (totdelege > 0)
                            {
                                // For a single delegation over a multi-month period, the quantity
                                // is the number of months with at least one delegation. A quarter
                                // with delegations in its first and third months bills 2.
                                // Otherwise the quantity is the period count, or 1 for a single
                                // delegation in a one-month period.
                                if (meseinizio != mesefine && item.datiparcellazione.swDelegaUnica == true)
                                {
                                    int meserif = 0;
                                    for (int m = meseinizio; m <= mesefine; m++)
                                    {
                                        totdelege = ContaDeleghe(item.azienda.Id, m, m);
                                        if (totdelege != 0)
                                            meserif++;
                                    }
                                    ListaMovimenti.Add(CreaMovimento(StudioCorrente.IdAzienda,
                                        item.azienda.Id,
                                        DataCalcolo,
                                        datigenerali.IdServizioDeleghe.Value,
                                        meserif,
                                        item.datiparcellazione.CompensoDelega.Value,
                                        datigenerali.articoli_IdServizioDeleghe.Descrizione + " " + perscompenso));
                                }
                                else
                                    ListaMovimenti.Add(CreaMovimento(StudioCorrente.IdAzienda,
                                        item.azienda.Id,
                                        DataCalcolo,
                                        datigenerali.IdServizioDeleghe.Value,
                                        totdelege,
                                        item.datiparcellazione.CompensoDelega.Value,
                                        datigenerali.articoli_IdServizioDeleghe.Descrizione + " " + perscompenso));
                            }
                        }

                        // Splits the yyyymm bounds into dates. datainizio is the first day of the
                        // first month; datafine is the first of the month after mesefine minus one
                        // day, so yyyy02 ends on February's real last day in any year. Manual
                        // movements dated in that range and not yet on a note join the list.
                        var datainizio = new DateTime(Convert.ToInt16(meseinizio.ToString().Substring(0, 4)), Convert.ToInt16(meseinizio.ToString().Substring(4)), 1);
                        var datafine = new DateTime(Convert.ToInt16(mesefine.ToString().Substring(0, 4)), Convert.ToInt16(mesefine.ToString().Substring(4)), 1).AddMonths(1).AddDays(-1);
                        ListaMovimenti.AddRange(BRIRAFEN.movimentiparcellazione.Where(x => x.IdCliente == item.azienda.Id && x.Data >= datainizio && x.Data <= datafine && x.IdParcella == null));
                        // A note is created when there is any movement, and always for monthly
                        // clients even when their list is empty.
                        if (ListaMovimenti.Count > 0 || item.datiparcellazione.TipoFatturazione == "M")
                        {
                            //calcolo le righe della fattura o della parcella
                            var parcella = new Libreria.Model.parcella();
                            // The note is added to the context before its fields are set;
                            // movements are attached through its navigation collection and are
                            // saved with it by Salvadati.
                            BRIRAFEN.parcella.Add(parcella);
                            parcella.IdAzienda = StudioCorrente.IdAzienda;
                            parcella.IdCliente = item.azienda.Id;
                            parcella.MeseCalcolo = AnnoParcellazione * 100 + MeseParcellazione;
                            parcella.DataCalcolo = DataCalcolo;
                            parcella.TipoCalcolo = tipoparc;

                            foreach (var movimento in ListaMovimenti)
                            {
                                // The line amount is price times quantity, e.g. 3 payslips at
                                // 12.50 give 37.50. It goes to Onorari, SpeseImponibili or
                                // SpeseAnticipate according to service type O, S or A. A movement
                                // whose service is not in listaServizi counts in no total but is
                                // still attached to the note.
                                decimal totriga = movimento.Valore.Value * (decimal)movimento.Quantita;
                                var servizio = listaServizi.FirstOrDefault(x => x.Id == movimento.IdServizio);
                                if (servizio != null)
                                {
                                    switch (servizio.TipoServizioParcellazione)
                                    {
                                        case "O":
                                            parcella.Onorari = parcella.Onorari.AggiungiValore(totriga);
                                            break;
                                        case "S":
                                            parcella.SpeseImponibili = parcella.SpeseImponibili.AggiungiValore(totriga);
                                            break;
                                        case "A":
                                            parcella.SpeseAnticipate = parcella.SpeseAnticipate.AggiungiValore(totriga);
                                            break;
                                    }
                                    //calcoli per la 770
                                    var codiciiva = servizio.codiciiva;
                                    //prende il codice iva dal cliente se è stato confgurato
                                    if (!string.IsNullOrEmpty(item.datiparcellazione.CodiceEsenzioneIVA))
                                        codiciiva = item.datiparcellazione.codiciiva;
                                    // A line whose VAT code does not apply withholding, and that
                                    // is not an advanced expense, is added to RitenuteNonSoggette.
                                    // It also goes to RitenuteNonSoggetteIVA when that code has a
                                    // rate. The note's CodiceIva is set by the first line and
                                    // replaced by any later code with a rate, so a rated code
                                    // prevails over an exempt one.
                                    if (codiciiva != null)
                                    {
                                        if (codiciiva.swCalcoloRitenuta != true && servizio.TipoServizioParcellazione != "A")
                                        {
                                            parcella.RitenuteNonSoggette = parcella.RitenuteNonSoggette.AggiungiValore(totriga);
                                            if (!codiciiva.Aliquota.IsNullOrZero())
                                                parcella.RitenuteNonSoggetteIVA = parcella.RitenuteNonSoggetteIVA.AggiungiValore(totriga);
                                        }
                                        if (parcella.CodiceIva == null || !codiciiva.Aliquota.IsNullOrZero())
                                            parcella.CodiceIva = codiciiva.Codice;
                                        if (!codiciiva.Aliquota.IsNullOrZero())
                                            parcella.ImpostaIva = parcella.ImpostaIva.AggiungiValore(totriga * servizio.codiciiva.Aliquota / nralign);
                                    }
                                }
                                parcella.movimentiparcellazione.Add(movimento);
                            }
                            foreach (var movimento in ListaMovimenti)
                            {
                                parcella.movimentiparcellazione.Add(movimento);
                            }
                            // Study expenses are a percentage of fees: Onorari 1000 with
                            // AlqSpeseStudio 15 give SpeseStudio 150. That amount also adds VAT at
                            // the rate of the practice's 770 VAT code.
                            if (StudioCorrente.AlqSpeseStudio != null)
                            {
                                parcella.SpeseStudio = parcella.Onorari.ToDecimal() * StudioCorrente.AlqSpeseStudio.Value / 100;
                                parcella.ImpostaIva = parcella.ImpostaIva.AggiungiValore(parcella.SpeseStudio * dati770.codiciiva.Aliquota / nralign);
                            }
                            //calcola il totale dei soggetti a ritenuta
                            parcella.TotaleSoggettoRitenuta = (parcella.Onorari.ToDecimal() + parcella.SpeseImponibili.ToDecimal() + parcella.SpeseStudio.ToDecimal());
                            //sottraggo le spese sostenute e non soggette se non ci sono rivalse
                            if (dati770.codiciiva.Aliquota.IsNullOrZero())
                                parcella.TotaleSoggettoRitenuta = parcella.TotaleSoggettoRitenuta - parcella.Onorari.ToDecimal();
                            // The pension contribution is a percentage of the amounts subject and
                            // not subject to withholding: 1000 + 200 at 4 percent gives
                            // CassaPrevidenziale 48. Its VAT rate starts from the practice's 770
                            // code and is replaced by the flat-fee service's code when that has a
                            // rate. That VAT is rounded to cents and skipped when the client has
                            // an exemption code.
                            if (StudioCorrente.ContributoCassaPrevidenza != null && parcella.TotaleSoggettoRitenuta != null)
                            {
                                //calcola il contributo cassa
                                parcella.PercentualeContribPrev = StudioCorrente.ContributoCassaPrevidenza;
                                var TotScassa = parcella.TotaleSoggettoRitenuta.ToDecimal() + parcella.RitenuteNonSoggette.ToDecimal();
                                parcella.CassaPrevidenziale = (TotScassa * StudioCorrente.ContributoCassaPrevidenza.Value / 100);
                                //aliquota iva
                                decimal percIVA = dati770.codiciiva.Aliquota.ToDecimal();
                                //Se la cassa è attivata ed il contributo dei compensi non sono da rivalere si applica l'IVA alla cassa se c'è
                                if (datigenerali.articoli_IdServizioCompenso != null && datigenerali.articoli_IdServizioCompenso.codiciiva != null)
                                {
                                    if (!datigenerali.articoli_IdServizioCompenso.codiciiva.Aliquota.IsNullOrZero())
                                        percIVA = (decimal)datigenerali.articoli_IdServizioCompenso.codiciiva.Aliquota;
                                }
                                if (!parcella.CassaPrevidenziale.IsNullOrZero() && string.IsNullOrEmpty(item.datiparcellazione.CodiceEsenzioneIVA))
                                    parcella.ImpostaIva = parcella.ImpostaIva.AggiungiValore(Math.Round((decimal)parcella.CassaPrevidenziale * percIVA / 100, 2));
                            }
                            // Withholding is taken on a share of the subject total:
                            // TotaleSoggettoRitenuta 1000 with BaseImponibile 100 and
                            // RitenutaAcconto 20 gives 200, rounded to two decimals. It is applied
                            // when swEscludiRitenutaAcconto is true or null, and left out only
                            // when it is false.
                            if (StudioCorrente.BaseImponibile != null)
                            {
                                decimal baseimponibile = parcella.TotaleSoggettoRitenuta.Value * StudioCorrente.BaseImponibile.Value / 100;
                                if (item.datiparcellazione.swEscludiRitenutaAcconto != false)
                                {
                                    //calcola la ritenuta d'acconto sulla base imponibile
                                    parcella.PercentualeRitenAcconto = StudioCorrente.RitenutaAcconto;
                                    parcella.RitenutaAcconto = (baseimponibile * StudioCorrente.RitenutaAcconto.Value / 100).Arrotonda(2);
                                }
                            }
                            // TotaleOnorari is fees plus taxable expenses. SoggettoIva also adds
                            // study expenses, contributions and the pension contribution, then
                            // subtracts RitenuteNonSoggetteIVA. Totale adds VAT and advanced
                            // expenses, and NettoDaPagare subtracts the withholding: Totale 1220
                            // with a withholding of 200 leaves 1020.
                            parcella.TotaleOnorari = parcella.Onorari.ToDecimal() + parcella.SpeseImponibili.ToDecimal();
                            //calcola subtotale fattura
                            parcella.SoggettoIva = parcella.Onorari.ToDecimal() + parcella.SpeseImponibili.ToDecimal() + parcella.SpeseStudio.ToDecimal()
                                    + parcella.ContributiPrevidenziali.ToDecimal() - parcella.RitenuteNonSoggetteIVA.ToDecimal() + parcella.CassaPrevidenziale.ToDecimal();
                            //calcola totale fattura
                            parcella.Totale = parcella.SoggettoIva.ToDecimal() + parcella.ImpostaIva.ToDecimal() + parcella.SpeseAnticipate.ToDecimal();
                            //calcola netto da pagare
                            parcella.NettoDaPagare = parcella.Totale.ToDecimal() - parcella.RitenutaAcconto.ToDecimal();

                            //dati 770
                            parcella.Compensi770 = parcella.TotaleSoggettoRitenuta.ToDecimal() + parcella.RitenuteNonSoggetteIVA.ToDecimal();
                            // Splits the note for the 770: Totale770 equals TotaleSoggettoRitenuta
                            // plus NonSoggetto770. Rimborsi770 is NonSoggetto770 less
                            // RitenuteNonSoggetteIVA, which Compensi770 counts instead.
                            parcella.Rimborsi770 = parcella.CassaPrevidenziale.ToDecimal() + parcella.SpeseAnticipate.ToDecimal() + parcella.RitenuteNonSoggette.ToDecimal() - parcella.RitenuteNonSoggetteIVA.ToDecimal();
                            parcella.Totale770 = parcella.TotaleSoggettoRitenuta.ToDecimal() + parcella.RitenuteNonSoggette.ToDecimal() + parcella.CassaPrevidenziale.ToDecimal() + parcella.SpeseAnticipate.ToDecimal();
                            parcella.NonSoggetto770 = parcella.RitenuteNonSoggette.ToDecimal() + parcella.CassaPrevidenziale.ToDecimal() + parcella.SpeseAnticipate.ToDecimal();

                            //salva la parcella
                            GestioneDB.Salvadati(BRIRAFEN);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Returns the e-mail of the registry linked to company idCliente, or null when no company
        /// matches.
        /// </summary>
        internal string GetEmailCliente(short idCliente)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                return BRIRAFEN.aziende.Join(BRIRAFEN.anagrafica, aziende => aziende.IdAnagrafica, anagrafica => anagrafica.Id, (aziende, anagrafica) => new { aziende, anagrafica })
                    .Where(x => x.aziende.Id == idCliente)
                    .Select(x => x.anagrafica.IndirizzoEmail)
                    .FirstOrDefault();
            }
        }


        /// <summary>
        /// crea un movimento di parcellazione
        /// </summary>
        /// <param name="idazienda"></param>
        /// <param name="idcliente"></param>
        /// <param name="datacalcolo"></param>
        /// <param name="idservizio"></param>
        /// <param name="quantita"></param>
        /// <param name="valore"></param>
        /// <param name="periodocompenso"></param>
        /// <returns></returns>
        private Libreria.Model.movimentiparcellazione CreaMovimento(short idazienda, short idcliente, DateTime datacalcolo, int idservizio, int quantita, decimal valore, string periodocompenso)
        {
            var movimento = new Libreria.Model.movimentiparcellazione();
            movimento.IdAzienda = idazienda;
            movimento.IdCliente = idcliente;
            movimento.Data = datacalcolo;
            movimento.IdServizio = idservizio;
            movimento.Quantita = quantita;
            // Generated movements are marked non-manual, so deleting or recalculating their note
            // removes them instead of releasing them for the next calculation.
            movimento.swManuale = false;
            movimento.Valore = valore;
            movimento.Descrizione = periodocompenso;
            return movimento;
        }

        /// <summary>
        /// Counts company idazienda's delegations between two yyyymm keys, e.g. yyyy03 to yyyy05
        /// counts months 3 to 5. The year is read from meseinizio only, which fits the periods from
        /// calcoloperiodo because none of them crosses a year.
        /// </summary>
        private int ContaDeleghe(short idazienda, int meseinizio, int mesefine)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                var anno = Convert.ToInt16(meseinizio.ToString().Substring(0, 4));
                var meseini = Convert.ToInt16(meseinizio.ToString().Substring(4));
                var mesefin = Convert.ToInt16(mesefine.ToString().Substring(4));


                return BRIRAFEN.deleghe.Where(deleghe => deleghe.IdAzienda == idazienda && deleghe.Anno == anno && deleghe.Mese >= meseini && deleghe.Mese <= mesefin).Count();
            }
        }

        /// <summary>
        /// Maps a billing type and the calculation month to the yyyymm bounds of the period that
        /// month closes, returning false when it closes none. "M" always calculates; "B", "T" and
        /// "S" only in months divisible by 2, 3 or 6; "A" only in month 12. For example, "T" in
        /// month 9 gives yyyy07 to yyyy09, and "T" in month 8 returns false. On false the outputs
        /// stay 1 and 12, which are not yyyymm keys.
        /// </summary>
        private bool calcoloperiodo(string tipoparcellazione, int MeseParcellazione, int AnnoParcellazione, out int meseinizio, out int mesefine)
        {
            bool swcalcolo = false;
            meseinizio = 1;
            mesefine = 12;
            switch (tipoparcellazione)
            {
                case "M":
                    meseinizio = mesefine = AnnoParcellazione * 100 + MeseParcellazione;
                    swcalcolo = true;
                    break;
                case "B":
                    //bimestrale
                    if (MeseParcellazione % 2 == 0)
                    {
                        meseinizio = AnnoParcellazione * 100 + MeseParcellazione - 1;
                        mesefine = AnnoParcellazione * 100 + MeseParcellazione;
                        swcalcolo = true;
                    }
                    break;
                case "T":
                    //trimestrale
                    if (MeseParcellazione % 3 == 0)
                    {
                        meseinizio = AnnoParcellazione * 100 + MeseParcellazione - 2;
                        mesefine = AnnoParcellazione * 100 + MeseParcellazione;
                        swcalcolo = true;
                    }
                    break;
                case "S":
                    //semestrale
                    if (MeseParcellazione % 6 == 0)
                    {
                        meseinizio = AnnoParcellazione * 100 + MeseParcellazione - 5;
                        mesefine = AnnoParcellazione * 100 + MeseParcellazione;
                        swcalcolo = true;
                    }
                    break;
                case "A":
                    if (MeseParcellazione == 12)
                    {
                        meseinizio = AnnoParcellazione * 100 + 1;
                        mesefine = AnnoParcellazione * 100 + 12;
                        swcalcolo = true;
                    }
                    break;
                default:
                    break;
            }
            return swcalcolo;
        }


        /// <summary>
        /// vengono ricercate le fatture o le parcelle in base alla data e alla selezione del cliente e dello studio
        /// </summary>
        /// <param name="idstudio"></param>
        /// <param name="clientefiltro"></param>
        /// <param name="datainizio"></param>
        /// <param name="datafine"></param>
        /// <returns></returns>
        internal ObservableCollection<Model.InfoParcella> GetInfoFatture(short idstudio, Int16? clientefiltro, DateTime? datainizio, DateTime? datafine)
        {
            // Lists notes that carry an invoice number and date, filtered on DataFattura.
            return getinfoparcelle(idstudio, clientefiltro, datainizio, datafine, true);
        }

        public ObservableCollection<Model.InfoParcella> GetInfoParcelle(short idstudio, Int16? clientefiltro, DateTime? datainizio, DateTime? datafine)
        {
            // Lists notes with neither an invoice number nor a date, filtered on DataCalcolo.
            return getinfoparcelle(idstudio, clientefiltro, datainizio, datafine, false);
        }

        /// <summary>
        /// Shared query for both lists, limited to the practice's company idstudio and, optionally,
        /// one client. swfattura chooses between notes with both invoice number and date and notes
        /// with neither, so a note with only one of the two appears in neither list. A null date
        /// leaves that bound open.
        /// </summary>
        private ObservableCollection<Model.InfoParcella> getinfoparcelle(short idstudio, Int16? clientefiltro, DateTime? datainizio, DateTime? datafine, bool swfattura)
        {
            var Righe = new ObservableCollection<Model.InfoParcella>();
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                var fatture = BRIRAFEN.parcella.Where(parcelle => parcelle.IdAzienda == idstudio && (clientefiltro == null || clientefiltro == parcelle.IdCliente)).Select(parcelle => new
                {
                    parcella = parcelle,
                    ragionprinevane = parcelle.aziende_IdCliente.anagrafica.RagionprineVane
                });
                if (!swfattura)
                {
                    fatture = fatture.Where(x => x.parcella.NumeroFattura == null && x.parcella.DataFattura == null);
                    if (datainizio != null)
                        fatture = fatture.Where(x => x.parcella.DataCalcolo >= datainizio);
                    if (datafine != null)
                        fatture = fatture.Where(x => x.parcella.DataCalcolo <= datafine);
                }
                else
                {
                    fatture = fatture.Where(x => x.parcella.NumeroFattura != null && x.parcella.DataFattura != null);
                    if (datainizio != null)
                        fatture = fatture.Where(x => x.parcella.DataFattura >= datainizio);
                    if (datafine != null)
                        fatture = fatture.Where(x => x.parcella.DataFattura <= datafine);
                }
                // The query runs here, while BRIRAFEN is open; each row becomes an unselected
                // InfoParcella with the client's name.
                foreach (var fatt in fatture)
                {
                    var fattura = fatt.parcella;
                    Righe.Add(new Model.InfoParcella
                    {
                        Id = fattura.Id,
                        Cliente = fatt.ragionprinevane,
                        DataCalcolo = fattura.DataCalcolo,
                        MeseRiferimento = fattura.MeseCalcolo,
                        Totale = fattura.Totale,
                        Selezionata = false,
                        DataFattura = fattura.DataFattura,
                        NumeroFattura = fattura.NumeroFattura,
                        Netto = fattura.NettoDaPagare
                    });
                }
            }
            // Sorts by invoice date, then by number. Unbilled notes have both null, so they keep
            // the query's order, since OrderBy is stable.
            var items = new ObservableCollection<Model.InfoParcella>(Righe.OrderBy(o => o.DataFattura).ThenBy(o => o.NumeroFattura));
            return items;
        }

        /// <summary>
        /// Loads one note with its client's registry, VAT code and electronic-invoice data into a
        /// Parcella model. Returns null when the id is not found; only the first datifedocumenti
        /// row is copied.
        /// </summary>
        public Parcella GetParcella(int id)
        {
            Parcella recparcella = new Parcella();
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                var parcella = BRIRAFEN.parcella.Where(x => x.Id == id)
                    .Include(x => x.aziende_IdCliente.anagrafica)
                    .Include(x => x.codiciiva)
                    .Include(x => x.datife)
                    .Include(x => x.datife.datifedocumenti).FirstOrDefault();
                if (parcella == null)
                    return null;
                GestioneDB.CopiaProprieta(parcella, recparcella);
                recparcella.Cliente = parcella.aziende_IdCliente.anagrafica.RagionprineVane;
                if (parcella.codiciiva != null)
                {
                    // Shows the VAT as its rate with a percent sign, e.g. 22%, or as the exemption
                    // article text when the rate is zero or missing.
                    if (!parcella.codiciiva.Aliquota.IsNullOrZero())
                        recparcella.DescrizioneIva = parcella.codiciiva.Aliquota.ToString() + "%";
                    else
                        recparcella.DescrizioneIva = parcella.codiciiva.ArticoloEsenzione;
                }
                if (parcella.datife != null)
                {
                    recparcella.DatiFe = new LibreriaMagazzino.Model.Datife();
                    GestioneDB.CopiaProprieta(parcella.datife, recparcella.DatiFe);
                    if (parcella.datife.datifedocumenti.FirstOrDefault() != null)
                    {
                        recparcella.DatiFeDoc = new LibreriaMagazzino.Model.Datifedocumenti();
                        GestioneDB.CopiaProprieta(parcella.datife.datifedocumenti.FirstOrDefault(), recparcella.DatiFeDoc);
                    }
                }

            }
            return recparcella;
        }


        /// <summary>
        /// Deletes the given notes together with their electronic-invoice data. Manual movements
        /// get IdParcella null and so become pending again for the next calculation; generated ones
        /// are deleted. All changes are saved together after the last id.
        /// </summary>
        internal void CancellaParcelle(ObservableCollection<int> iddacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var id in iddacanc)
                {
                    // Joins each note with its movements through a left join, so a note without
                    // movements still yields a row. It projects the note's movement collection,
                    // datife and document rows.
                    var records = BRIRAFEN.parcella.SelectMany(parcelle => from movimenti in BRIRAFEN.movimentiparcellazione.Where(x => x.IdParcella == parcelle.Id).DefaultIfEmpty()
                                                                        select new { parcelle, movimenti })
                        .Where(riga => riga.parcelle.Id == id)
                        .Select(riga => new
                        {
                            parc = riga.parcelle,
                            mov = riga.parcelle.movimentiparcellazione.Select(movimentiparc => movimentiparc),
                            riga.parcelle.datife,
                            Datifedocumenti = riga.parcelle.datife.datifedocumenti
                        });
                    foreach (var record in records)
                    {
                        foreach (var movimento in record.mov)
                        {
                            if (movimento.swManuale == true) movimento.IdParcella = null;
                            else BRIRAFEN.movimentiparcellazione.Remove(movimento);
                        }
                        BRIRAFEN.parcella.Remove(record.parc);
                        if (record.datife != null)
                        {
                            // Removes the document rows of datife before datife itself.
                            while (record.datife.datifedocumenti.Count() != 0)
                                BRIRAFEN.datifedocumenti.Remove(record.datife.datifedocumenti.First());
                            BRIRAFEN.datife.Remove(record.datife);
                        }
                    }
                }
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Builds a note's print rows, one per movement, with the amount in the column of the
        /// service type. An extra text-only row follows when the service has DescrizioneAggiuntiva.
        /// </summary>
        internal ObservableCollection<RigoDocumento> GetRighi(int idparcella)
        {
            var ListaRigoDocumento = new ObservableCollection<RigoDocumento>();
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                var servizi = BRIRAFEN.movimentiparcellazione.Join(BRIRAFEN.articoli, movimenti => movimenti.IdServizio, servizi => servizi.Id, (movimenti, servizi) => new { movimenti, servizi })
                    .Where(riga => riga.movimenti.IdParcella == idparcella)
                    .Select(riga => new
                    {
                        movimento = riga.movimenti,
                        servizio = riga.movimenti.articoli
                    });
                foreach (var ser in servizi)
                {
                    var movimento = ser.movimento;
                    // Row amount is quantity times price, e.g. 2 at 50 gives 100; the movement's
                    // own description, when present, wins over the service's.
                    decimal totriga = (decimal)movimento.Quantita * movimento.Valore.Value;
                    var art = new RigoDocumento();
                    art.IdParcella = movimento.IdParcella.Value;
                    art.Descrizione = !string.IsNullOrEmpty(movimento.Descrizione) ? movimento.Descrizione : movimento.articoli.Descrizione;
                    switch (ser.servizio.TipoServizioParcellazione)
                    {
                        case "O":
                            art.Onorari = totriga;
                            break;
                        case "S":
                            art.SpeseImponibili = totriga;
                            break;
                        case "A":
                            art.SpeseAnticipate = totriga;
                            break;
                    }
                    ListaRigoDocumento.Add(art);
                    if (!string.IsNullOrEmpty(ser.servizio.DescrizioneAggiuntiva))
                    {
                        art = new RigoDocumento();
                        art.IdParcella = movimento.IdParcella.Value;
                        art.Descrizione = ser.servizio.DescrizioneAggiuntiva;
                        ListaRigoDocumento.Add(art);
                    }
                }
            }
            return ListaRigoDocumento;
        }

        /// <summary>
        /// Builds the header text for company idazienda: name, address type and street, postcode,
        /// town and province, then tax numbers. With tipo "A", name and address come from the
        /// customer/supplier record of the company's registry, or from the record it points to
        /// through IdClienteContabilizzazioneFatture. VAT number and tax code then share one line;
        /// otherwise they get separate lines.
        /// </summary>
        internal string GetDatiAnagrafici(short idazienda, string tipo)
        {
            // Loads the address-type table used to turn TipologiaIndirizzoLegale into its
            // description.
            var tao = GetTabelle(TipoTabella.TipiIndirizzi, ValoreNullo.ConservaValori);
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                //ricavo l'anagrafica di destinatario e mittente
                var aziende = BRIRAFEN.aziende.Where(x => x.Id == idazienda).Include(x => x.anagrafica).FirstOrDefault();
                anagrafica anagrafica = aziende.anagrafica;
                if (tipo == "A")
                {
                    //per ricavare l'indirizzo controllo se il cliente è un condominio allora invece di salvare i dati dell'amministratore metto i dati del condominio
                    //in quanto il soggetto veramente interessato alla fatturazione è quest'ultimo
                    var clifor = BRIRAFEN.clifor.Join(BRIRAFEN.anagrafica, clientefornitore => clientefornitore.IdAnagrafica, anagrafe => anagrafe.Id, (clientefornitore, anagrafe) => new { clientefornitore, anagrafe })
                        .Where(riga => riga.clientefornitore.IdAnagrafica == anagrafica.Id)
                        .Select(riga => riga.clientefornitore).FirstOrDefault();
                    if (clifor != null)
                    {
                        if (clifor.IdClienteContabilizzazioneFatture != null)
                        {
                            int idnewclifor = (int)clifor.IdClienteContabilizzazioneFatture;
                            clifor = BRIRAFEN.clifor.Include(x => x.anagrafica).First(x => x.Id == idnewclifor);
                        }
                    }
                    anagrafica = clifor.anagrafica;
                }

                // The first line is the name; each following block ends with Environment.NewLine.
                StringBuilder sbtestata = new StringBuilder(anagrafica.RagionprineVane + Environment.NewLine);
                //indirizzo legale
                if (anagrafica.TipologiaIndirizzoLegale != null)
                    sbtestata.Append(tao.First(x => x.Id == anagrafica.TipologiaIndirizzoLegale).Descrizione.Trim() + " ");
                sbtestata.Append(anagrafica.IndirizzoLegale + " " + anagrafica.NumeroCivicoLegale + Environment.NewLine);
                if (!string.IsNullOrEmpty(anagrafica.ComuneLegale))
                {
                    // Looks the town up by cadastral code in RicercaComuneProvider.ListaComuni; an
                    // unknown code writes no town line.
                    var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafica.ComuneLegale);
                    if (comune != null)
                        sbtestata.Append(comune.Cap.ToString() + " " + comune.Descrizione + " (" + comune.Provincia + ")" + System.Environment.NewLine);
                }
                if (tipo == "A")
                {
                    if (!string.IsNullOrEmpty(anagrafica.PartitaIva))
                        sbtestata.Append("Partita IVA:" + anagrafica.PartitaIva);
                    if (!string.IsNullOrEmpty(anagrafica.CodiceFiscale))
                        sbtestata.Append(" Cod. Fisc.:" + anagrafica.CodiceFiscale);
                    sbtestata.Append(Environment.NewLine);
                }
                else
                {
                    if (!string.IsNullOrEmpty(anagrafica.CodiceFiscale))
                        sbtestata.Append("Cod. Fisc.:" + anagrafica.CodiceFiscale);
                    sbtestata.Append(Environment.NewLine);
                    if (!string.IsNullOrEmpty(anagrafica.PartitaIva))
                        sbtestata.Append("Partita IVA:" + anagrafica.PartitaIva);
                    sbtestata.Append(Environment.NewLine);
                }
                return sbtestata.ToString();
            }
        }



        //cancella le fatture con il relativo progressivo
        internal void CancellaFatture(ObservableCollection<int> iddacanc, int idazienda)
        {
            // Undoes EmettiFattura for each id. The invoice number is handed back through
            // Varie.ScalaNumerazione (-1 when there is none). The certificate, the tax row with
            // Provenienza "A" and the receivable with its due dates are then removed. Clearing
            // NumeroFattura and DataFattura returns the record to the unbilled list. numerodoc and
            // datadoc are read first because the certificate is matched on them.
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var id in iddacanc)
                {
                    int nfatt = -1;
                    var fattura = BRIRAFEN.parcella.Include(x => x.aziende).FirstOrDefault(x => x.Id == id);
                    if (fattura != null)
                    {
                        DateTime datadoc = ((DateTime)fattura.DataFattura).Date;
                        if (fattura.NumeroFattura != null)
                            nfatt = (int)fattura.NumeroFattura;
                        //cancella progressivo fattura
                        Varie.ScalaNumerazione("FATTPARC", fattura.aziende.Codice, 1, ((DateTime)fattura.DataFattura).Year, 1, null, nfatt);
                        //cancello i dati delle certificazioni
                        string numerodoc = fattura.NumeroFattura.ToString();
                        var certificazioni = BRIRAFEN.certificazioni.FirstOrDefault(x => x.IdAzienda == fattura.IdCliente
                                && x.NumeroDocumento == numerodoc && x.DataDocumento == datadoc);
                        if (certificazioni != null)
                            BRIRAFEN.certificazioni.Remove(certificazioni);

                        //eliminazione tirbuti
                        tributi trib = BRIRAFEN.tributi.FirstOrDefault(x => x.Provenienza == "A" && x.IdProvenienza == fattura.Id);
                        if (trib != null)
                            BRIRAFEN.tributi.Remove(trib);

                        //eliminazione partite
                        var partita = BRIRAFEN.partite.Include(x => x.partitescadenze).FirstOrDefault(x => x.IdParcella == fattura.Id);
                        if (partita != null)
                        {
                            foreach (var partitascd in partita.partitescadenze)
                                BRIRAFEN.partitescadenze.Remove(partitascd);
                            BRIRAFEN.partite.Remove(partita);
                        }

                        fattura.NumeroFattura = null;
                        fattura.DataFattura = null;
                    }
                }
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }


        //aggiorno movimenti da aggiungere 
        public void AggiornaMovimento(Movimentiparcellazione movimento)
        {
            // Inserts or updates by Id. When no stored movement has movimento.Id, a new one is
            // added; the model's values are then copied onto the entity and saved.
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                var mov = BRIRAFEN.movimentiparcellazione.FirstOrDefault(x => x.Id == movimento.Id);
                if (mov == null)
                {
                    mov = new Libreria.Model.movimentiparcellazione();
                    BRIRAFEN.movimentiparcellazione.Add(mov);
                }
                GestioneDB.CopiaProprieta(movimento, mov);
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Ricerca la parcella del cliente calcolata per il mese e l'anno indicati
        /// </summary>
        /// <param name="StudioCorrente"></param>
        /// <param name="ClienteFiltro"></param>
        /// <param name="MeseParcellazione"></param>
        /// <param name="AnnoParcellazione"></param>
        /// <param name="DataCalcolo"></param>
        /// <returns></returns>
        internal Parcella GetPrimaParcella(Studio StudioCorrente, Cliente ClienteFiltro, int MeseParcellazione, int AnnoParcellazione, DateTime DataCalcolo)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                Parcella ParcellaCorrente = new Parcella();
                var mesecalcolo = AnnoParcellazione * 100 + MeseParcellazione;
                // Uses the same key as the note lookup in CalcoloParcella: the practice's company,
                // the client and the yyyymm month.
                var parccorrente = BRIRAFEN.parcella.FirstOrDefault(x => x.IdAzienda == StudioCorrente.IdAzienda 
                    && x.IdCliente == ClienteFiltro.Id && x.MeseCalcolo == mesecalcolo);
                GestioneDB.CopiaProprieta(parccorrente, ParcellaCorrente);
                return ParcellaCorrente;
            }
        }

        internal void IncassaFattura(int idparcella)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // Records a payment of type "D" for the whole amount of the first due date of the
                // note's first receivable, dated on that due date. For notes issued by
                // EmettiFattura, that is the single due date holding the net to pay.
                var fatt = BRIRAFEN.parcella.Include(x => x.partite).ThenInclude(x => x.partitescadenze).FirstOrDefault(x => x.Id == idparcella);
                if (fatt != null)
                    if (fatt.partite != null)
                    {
                        var partita = fatt.partite.First();
                        if (partita.partitescadenze != null)
                        {
                            var scadenza = partita.partitescadenze.First();
                            var incasso = new Libreria.Model.partiteincassi();
                            incasso.IdScadenza = scadenza.Id;
                            incasso.Data = scadenza.Data;
                            incasso.Descrizione = "Incasso";
                            incasso.Importo = scadenza.Importo;
                            incasso.Tipo = "D";
                            BRIRAFEN.partiteincassi.Add(incasso);
                            GestioneDB.Salvadati(BRIRAFEN);
                        }
                    }
            }
        }

        /// <summary>
        /// Saves the electronic-invoice fields edited on a note. When description, administrative
        /// reference, stamp duty, swArt73 and section are all empty, the stored rows are deleted
        /// (an Id of 0 means nothing was stored) and DatiFe becomes null, so nothing is written
        /// back. With only the section empty, just the document row is removed. Otherwise datife is
        /// created when its Id is 0 and filled, and the document row is reused or created when a
        /// section is given.
        /// </summary>
        internal void AggiornaDatiFe(Parcella parcelladatife)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                var parc = BRIRAFEN.parcella.Include(x => x.datife).Include(x => x.datife.datifedocumenti).FirstOrDefault(x => x.Id == parcelladatife.Id);
                if (parc != null)
                {
                    //cancella
                    if (parcelladatife.DatiFe != null)
                    {
                        if (String.IsNullOrEmpty(parcelladatife.DatiFe.DescrizioneDocumento)
                            && String.IsNullOrEmpty(parcelladatife.DatiFe.RiferimentoAmministrativo)
                            && parcelladatife.DatiFe.ImportoBollo.IsNullOrZero()
                            && (parcelladatife.DatiFe.swArt73 == null || parcelladatife.DatiFe.swArt73 == false)
                            && String.IsNullOrEmpty(parcelladatife.DatiFeDoc.Sezione))
                        {
                            if (parcelladatife.DatiFeDoc.Id != 0)
                                BRIRAFEN.datifedocumenti.Remove(parc.datife.datifedocumenti.First());
                            if (parcelladatife.DatiFe.Id != 0)
                                BRIRAFEN.datife.Remove(parc.datife);
                            parcelladatife.DatiFe = null;
                        }
                        else if (parcelladatife.DatiFeDoc != null)
                            if (String.IsNullOrEmpty(parcelladatife.DatiFeDoc.Sezione))
                            {
                                if (parcelladatife.DatiFeDoc.Id != 0)
                                    BRIRAFEN.datifedocumenti.Remove(parc.datife.datifedocumenti.First());
                            }

                        //salva datife
                        if (parcelladatife.DatiFe != null)
                        {

                            if (parcelladatife.DatiFe.Id == 0) parc.datife = new datife();
                            GestioneDB.CopiaProprieta(parcelladatife.DatiFe, parc.datife);
                            if (parcelladatife.DatiFeDoc != null)
                                if (!String.IsNullOrEmpty(parcelladatife.DatiFeDoc.Sezione))
                                {
                                    datifedocumenti docdatife = parc.datife.datifedocumenti.FirstOrDefault();
                                    if (docdatife == null)
                                    {
                                        docdatife = new datifedocumenti();
                                        parc.datife.datifedocumenti.Add(docdatife);
                                        parcelladatife.DatiFeDoc.IdDatiFE = docdatife.IdDatiFE;
                                    }
                                    GestioneDB.CopiaProprieta(parcelladatife.DatiFeDoc, docdatife);
                                }
                        }

                    }
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// The practices that have their own company (the company whose registry is the
        /// practice's), with the practice's overhead rate and the withholding data of its 770
        /// registry.
        /// </summary>
        internal ObservableCollection<Studio> GetStudi()
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                return new ObservableCollection<Studio>(from studio in BRIRAFEN.studio
                                                        join aziende in BRIRAFEN.aziende on studio.IdAnagrafica equals aziende.IdAnagrafica
                                                        join dati in BRIRAFEN.anagraficadati770 on studio.IdAnagrafica equals dati.IdAnagrafica into d770
                                                        from dati770 in d770.DefaultIfEmpty()
                                                        orderby studio.anagrafica.RagionprineVane
                                                        select new Studio
                                                        {
                                                            // The left join leaves the withholding fields null
                                                            // for a practice without 770 data; the inner join on
                                                            // aziende lists a practice once for each company
                                                            // sharing its registry.
                                                            Id = studio.Id,
                                                            Descrizione = studio.anagrafica.RagionprineVane,
                                                            IdAzienda = aziende.Id,
                                                            IdAnagrafica = studio.IdAnagrafica,
                                                            CodiceAzienda = aziende.Codice,
                                                            AlqSpeseStudio = studio.AlqSpeseStudio,
                                                            RitenutaAcconto = dati770.RitenutaAcconto,
                                                            BaseImponibile = dati770.BaseImponibile,
                                                            ContributoCassaPrevidenza = dati770.ContributoCassaPrevidenza,
                                                            CodiceTributo = dati770.CodiceTributo
                                                        });
            }
        }

        /// <summary>
        /// The client companies of a practice, by the same rule as the calculation: registered
        /// under the practice with no "PARCELLA" assignment, or assigned to it for "PARCELLA".
        /// </summary>
        internal ObservableCollection<Cliente> GetClienti(int idstudio)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                return new ObservableCollection<Cliente>(BRIRAFEN.aziende
                    .Where(y => (y.Studio == idstudio && y.aziendestudio.FirstOrDefault(x => x.Utilizzo == "PARCELLA") == null) ||
                            y.aziendestudio.FirstOrDefault(x => x.Utilizzo == "PARCELLA" && x.IdStudio == idstudio) != null)
                    .OrderBy(x => x.anagrafica.RagionprineVane)
                    .Select(x => new Cliente { Id = x.Id, Codice = x.Codice, Descrizione = x.anagrafica.RagionprineVane }));
            }
        }

        /// <summary>
        /// The bank of the company's default account (else its first one) and its IBAN, for the
        /// print; empty when the company has no account.
        /// </summary>
        internal string GetDatiBanca(short idazienda)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                var conto = BRIRAFEN.aziende.Where(x => x.Id == idazienda).SelectMany(x => x.anagrafica.conticorrenti)
                    .OrderByDescending(x => x.swPredefinito == true).FirstOrDefault();
                if (conto == null)
                    return string.Empty;
                // Looks the branch up from the IBAN; without a match only the IBAN line is
                // returned.
                var filiale = GestioneAnagrafica.DataAccess.RicercaBancheProvider.GetFiliale(conto.Iban);
                return (filiale == null ? string.Empty : filiale.Banca.Descrizione + " " + filiale.Filiale + Environment.NewLine) + "IBAN: " + conto.Iban;
            }
        }

        /// <summary>
        /// Counts the company's payslips whose month of competence (yyyymm) falls in the range;
        /// with swescludimensaggiuntive the additional monthly payments (type "A") are left out.
        /// </summary>
        private int ContaCedolini(short idazienda, int meseinizio, int mesefine, bool? swescludimensaggiuntive)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                return BRIRAFEN.cedolini.Count(x => x.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                    && x.cedolinitipi.MeseCompetenza >= meseinizio && x.cedolinitipi.MeseCompetenza <= mesefine
                    && (swescludimensaggiuntive != true || x.cedolinitipi.Tipo != "A"));
            }
        }

        /// <summary>
        /// Turns a fee note into an invoice, as CancellaFatture takes it back: the next "FATTPARC"
        /// number of the practice's company for the year of the document (written back on the
        /// list row too), the client's receivable with one due date for the net to pay, and, where
        /// there is a withholding, the client's certificate for the professional and the tax it
        /// pays with the professional's tax code.
        /// </summary>
        internal void EmettiFattura(int idanagrafica, InfoParcella infoparcella, DateTime datadocumento)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                var fattura = BRIRAFEN.parcella.Include(x => x.aziende).Include(x => x.aziende_IdCliente).FirstOrDefault(x => x.Id == infoparcella.Id);
                // An unknown or already numbered note is left as it is, so a repeated call does
                // not take a second number.
                if (fattura == null || fattura.NumeroFattura != null)
                    return;
                fattura.NumeroFattura = Varie.GetNumerazione("FATTPARC", fattura.aziende.Codice, 1, datadocumento.Year, 1, null, true);
                fattura.DataFattura = datadocumento.Date;
                infoparcella.NumeroFattura = fattura.NumeroFattura;
                infoparcella.DataFattura = fattura.DataFattura;
                string numerodoc = fattura.NumeroFattura.ToString();
                // The receivable is written only when the client's registry has a
                // customer/supplier record and the practice's company has an activity with Codice
                // 1. It is one "C" item for NettoDaPagare, with a single due date on the document
                // date.
                var clifor = BRIRAFEN.clifor.FirstOrDefault(x => x.IdAnagrafica == fattura.aziende_IdCliente.IdAnagrafica);
                var attivita = BRIRAFEN.aziendeattivita.FirstOrDefault(x => x.IdAziende == fattura.IdAzienda && x.Codice == 1);
                if (clifor != null && attivita != null)
                {
                    var partita = new partite { IdAziendaAttivita = attivita.Id, IdClifor = clifor.Id, Tipo = "C", DataDocumento = fattura.DataFattura.Value, NumeroDocumento = numerodoc, Descrizione = "Fattura n. " + numerodoc, Importo = fattura.NettoDaPagare.ToDecimal() };
                    partita.partitescadenze.Add(new partitescadenze { Data = partita.DataDocumento, Descrizione = "1a rata", Importo = partita.Importo });
                    fattura.partite.Add(partita);
                }
                // Certificate and tax row are written only for a non-zero withholding. Missing 770
                // data gives an empty record, so tributo and causale stay null. The tax row is
                // added even without the professional's record. Its Provenienza "A" with the note
                // id is what CancellaFatture searches.
                if (!fattura.RitenutaAcconto.IsNullOrZero())
                {
                    var dati770 = BRIRAFEN.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == idanagrafica) ?? new anagraficadati770();
                    var professionista = BRIRAFEN.clifor.FirstOrDefault(x => x.IdAnagrafica == idanagrafica);
                    if (professionista != null)
                        BRIRAFEN.certificazioni.Add(new certificazioni
                        {
                            IdAzienda = fattura.IdCliente, Esercizio = datadocumento.Year, TipoSoggetto = "F", IdClifor = professionista.Id,
                            DataDocumento = fattura.DataFattura.Value, NumeroDocumento = numerodoc, Tributo = dati770.CodiceTributo, Causale = dati770.CausalePagamento,
                            Onorario = fattura.TotaleSoggettoRitenuta, NonSoggettoRitenuta = fattura.RitenuteNonSoggette, SpeseAnticipate = fattura.SpeseAnticipate,
                            BaseImponibile = dati770.BaseImponibile, PercentualeRitenutaAcconto = fattura.PercentualeRitenAcconto,
                            PercentualeContributoCassa = fattura.PercentualeContribPrev, CodiceIva = fattura.CodiceIva
                        });
                    BRIRAFEN.tributi.Add(new tributi
                    {
                        IdAzienda = fattura.IdCliente, Anno = datadocumento.Year, Mese = datadocumento.Month, Tipo = "E", Codice = dati770.CodiceTributo,
                        PeriodoDa = datadocumento.Year.ToString("0000"), Provenienza = "A", IdProvenienza = fattura.Id, Importo = fattura.RitenutaAcconto.Value, TipoImporto = "D"
                    });
                }
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }
    }
}
