/*
 * Decides whether the daily closing for obvitix.DataLavoro may run by querying booking, guest,
 * charge-point, parking, deposit, card, invoice and charge data through one LibreriaDBContext,
 * then checking other sessions and the last backup through LibreriaSystemContext. Each finding
 * becomes a line of text in obvitix.Resoconto, and many warnings also append a one-letter code to
 * warnings. The result starts as true. A blocking finding sets it to false, while a confirmable
 * warning sets it to null only if it is still true, so a later warning never relaxes false. When
 * InfoGlobali.LicenzaUso is "862", some checks become blocking and one extra check on open
 * accounts runs. After all checks, bookings sharing the same non-zero Progressivo are renumbered
 * and logged, without affecting the result.
 */
using ChiusuraGiornaliera.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace ChiusuraGiornaliera.DataAccess
{
    public partial class ChiusuraGiornalieraProvider
    {
        /// <summary>
        /// Runs every pre-closing check and appends each finding to obvitix.Resoconto. Returns true
        /// when closing may proceed, null when it needs confirmation, and false when it is blocked.
        /// Each check letter is appended to warnings once per finding, so the same letter can
        /// appear several times.
        /// </summary>
        internal bool? ControlloChiusura(Obvitix obvitix, ref string warnings)
        {
            // The licence is parsed to an int here because the accessi query further down compares
            // it with a numeric LicenzaUso column, while the other licence checks compare the
            // string "862" directly.
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            // Tri-state result: true lets closing proceed, null asks for confirmation, false
            // blocks. Blocking checks assign false outright, while warning checks test for true
            // before writing null, so a block set earlier survives every later warning.
            bool? chiusura = true;

            // This context serves every hotel-data check down to the detail checks. The session
            // and backup checks open their own LibreriaSystemContext instances, and the
            // renumbering step opens a fresh LibreriaDBContext.
            using (var DNROC = new LibreriaDBContext())
            {
                //***************************************************
                //Verifica presenza di date partenze non valorizzate
                //***************************************************
                var Tspre = (from componenti in DNROC.prenotazionicomponenti
                             where componenti.prenotazionidettaglio.DataPartenza == obvitix.DataLavoro && componenti.swPresente == true
                             && componenti.prenotazionidettaglio.prenotazioni.Stato != "EA" && componenti.prenotazionidettaglio.prenotazioni.Stato != "CA"
                             select new
                             {
                                 componente = componenti,
                                 anagrafica = componenti.anagrafica,
                                 camere = from listacamere in componenti.prenotazionicomponentirisorse
                                          select new
                                          {
                                              camera = listacamere.prenotazionirisorse.risorse.Codice,
                                              datainizio = listacamere.prenotazionirisorse.DataInizio
                                          }
                             });


                // The query selects guests still flagged swPresente whose booking detail departs
                // on the working date and whose booking state is neither EA nor CA. Count() runs
                // one database query, and the foreach below runs the same query again to build the
                // messages.
                if (Tspre.Count() != 0)
                {
                    chiusura = false;

                    foreach (var tpre in Tspre)
                    {

                        // The room shown is the one whose resource assignment has the latest
                        // DataInizio, so a guest who changed rooms is reported in the last room
                        // assigned. Example: assignments starting on day 3 in room 101 and on day
                        // 5 in room 204 give room 204.
                        obvitix.Resoconto += "*** ERRORE BLOCCANTE *** Controllare la partenza dell'ospite " + tpre.anagrafica.RagionprineVane + " nella camera " + tpre.camere.OrderBy(o => o.datainizio).Last().camera + Environment.NewLine;
                    }
                }

                //*******************************************
                //Se manca il componente                
                //*******************************************
                var Tpren = from componenti in DNROC.prenotazionicomponenti
                            where componenti.prenotazionidettaglio.DataArrivo <= obvitix.DataLavoro && componenti.swPresente == true
                            && componenti.anagrafica == null
                            && componenti.prenotazionidettaglio.prenotazioni.Stato != "EA" && componenti.prenotazionidettaglio.prenotazioni.Stato != "CA"
                            select new
                            {
                                componente = componenti,
                                camere = from listacamere in componenti.prenotazionicomponentirisorse
                                         select new
                                         {
                                             camera = listacamere.prenotazionirisorse.risorse.Codice,
                                             datainizio = listacamere.prenotazionirisorse.DataInizio
                                         }
                            };

                if (Tpren.Count() != 0)
                {
                    // Present guests whose detail has already arrived (DataArrivo on or before the
                    // working date) but who have no linked anagrafica block closing. One line is
                    // written per such guest, so a room with two unnamed guests appears twice.
                    chiusura = false;

                    foreach (var ospiti in Tpren)
                    {
                        obvitix.Resoconto += "*** ERRORE BLOCCANTE *** Controllare le generalità degli ospiti nella camera " + ospiti.camere.OrderBy(o => o.datainizio).Last().camera + Environment.NewLine;

                    }
                }
                //*****************************************
                // Ospiti arrivati oggi non registrati
                //*****************************************
                var TppdNoL862 = from componente in DNROC.prenotazionicomponenti
                                 where componente.prenotazionidettaglio.DataArrivo == obvitix.DataLavoro && componente.swPresente == true
                                 && componente.anagrafica != null
                                 && componente.schedeps.FirstOrDefault() == null
                                 && (componente.prenotazionidettaglio.prenotazioni.swNR == false || componente.prenotazionidettaglio.prenotazioni.swNR == null)
                                 select new
                                 {
                                     componente = componente,
                                     progressivo = componente.prenotazionidettaglio.prenotazioni.Progressivo,
                                     anagrafica = componente.anagrafica,

                                     camere = from listacamere in componente.prenotazionicomponentirisorse
                                              select new
                                              {

                                                  camera = listacamere.prenotazionirisorse.risorse.Codice,
                                                  datainizio = listacamere.prenotazionirisorse.DataInizio
                                              }
                                 };

                // A present guest arriving today who has an anagrafica but no schedeps row counts
                // as not registered. Bookings with swNR set to true are skipped, and false and
                // null are both treated as not set. Unlike the two checks above, this query does
                // not filter on booking state.
                if (TppdNoL862.Count() != 0)
                {
                    chiusura = false;

                    foreach (var ospite in TppdNoL862)
                    {
                        // A guest without any room assignment cannot be named by room, so the
                        // message falls back to the booking's Progressivo instead.
                        if(ospite.camere != null && ospite.camere.Count() != 0)
                        {
                            obvitix.Resoconto += "*** ERRORE BLOCCANTE *** Ospite " + (ospite.anagrafica == null ? "" : ospite.anagrafica.RagionprineVane) + " nella camera " + ospite.camere.OrderBy(o => o.datainizio).Last().camera + " non registrato!" + Environment.NewLine;
                        }
                        else
                        {
                            obvitix.Resoconto += "*** ERRORE BLOCCANTE *** Ospite " + (ospite.anagrafica == null ? "" : ospite.anagrafica.RagionprineVane) + " della prenotazione " + ospite.progressivo.ToString() + " in casa senza camera!" + Environment.NewLine;
                        }

                    }
                }

                // Open charge-point accounts are checked differently by licence. For "862", every
                // account with Stato "A" blocks closing, whatever the charge-point type. For other
                // licences, only table-type charge points (Tipo "T") whose account is not in Stato
                // "C" are reported, and only as warnings.
                if (InfoGlobali.LicenzaUso == "862")
                {
                    //*********************************************
                    // Solo per il 862, 
                    // i conti nei punti di addebito devono essere chiusi
                    //*********************************************
                    var TPuntiAddebito = from gpa in DNROC.gestionepuntiaddebito
                                         where gpa.Stato == "A"
                                         select new
                                         {
                                             codice = gpa.puntiaddebito.Codice,
                                             sala = gpa.puntiaddebito.risorse.Descrizione
                                         };

                    if (TPuntiAddebito.Count() != 0)
                    {
                        //se ci sono conti aperti
                        chiusura = false;

                        foreach (var tipoaddebito in TPuntiAddebito)
                        {
                            obvitix.Resoconto += "*** ERRORE BLOCCANTE *** Sala " + tipoaddebito.sala + " tavolo " + tipoaddebito.codice + " risulta aperto!" + Environment.NewLine;
                        }
                    }
                }
                else
                {
                    //*********************************************
                    // Per tutti i programmi tranne 862, 
                    // i conti nei punti di addebito di tipo tavolo devono essere chiusi
                    //*********************************************
                    var TPuntiAddebito = from gpa in DNROC.gestionepuntiaddebito
                                         join PA in DNROC.puntiaddebito on gpa.IdPuntiAddebito equals PA.Id
                                         where gpa.Stato != "C" && PA.Tipo == "T"
                                         select new
                                         {
                                             codice = gpa.puntiaddebito.Codice,
                                             sala = gpa.puntiaddebito.risorse.Descrizione
                                         };
                    // These warnings neither change the result nor add a letter to warnings, so
                    // for licences other than "862" an open table shows in the report but never
                    // stops or pauses the closing.
                    foreach (var tipoaddebito in TPuntiAddebito)
                    {
                        obvitix.Resoconto += "<<< WARNING >>> Sala " + tipoaddebito.sala + " tavolo " + tipoaddebito.codice + " risulta aperto!" + Environment.NewLine;
                    }
                }

                //**********************************************
                //Controllo prenotazioni prenotazioni in arrivo non cancellate
                //**********************************************
                var Tpre = from prenotazioni in DNROC.prenotazioni
                           where prenotazioni.Stato != "CK" && prenotazioni.Stato != "CC"
                           && prenotazioni.Stato != "EA" && prenotazioni.Stato != "CA" && prenotazioni.Stato != "LA"
                           && prenotazioni.prenotazionidettaglio.Where(w => w.DataArrivo == obvitix.DataLavoro).Count() != 0
                           && prenotazioni.prenotazionidettaglio.Where(w => w.DataArrivo > obvitix.DataLavoro).Count() == 0
                           select new
                           {
                               prenotazione = prenotazioni
                           };
                // A booking matches only if one of bridator details arrives today and none arrives
                // later, so a booking with a later detail is not reported.
                if (Tpre.Count() != 0 && chiusura == true)
                {
                    // A booking not in state CK, CC, EA, CA or LA that has a detail arriving today
                    // moves a true result to null. One "A" is then added per such booking.
                    chiusura = null;
                }
                foreach (var prenotazioni in Tpre)
                {
                    obvitix.Resoconto += "<<< WARNING >>> Prenotazione in arrivo non cancellata " + prenotazioni.prenotazione.Progressivo.ToString() + " " + prenotazioni.prenotazione.Descrizione + Environment.NewLine;
                    warnings += "A";
                }

                //**********************************************
                //Controllo prenotazioni scadute
                //**********************************************
                DateTime? datavuota = null;
                // A booking counts as expired when its DataScadenza is set and falls on or before
                // the working date; states CA, CC and CK are excluded. Each match adds an "S" and
                // moves a true result to null.
                var Tpre1 = from prenotazioni in DNROC.prenotazioni
                            where prenotazioni.DataScadenza != datavuota && prenotazioni.DataScadenza <= obvitix.DataLavoro
                            && prenotazioni.Stato != "CA" && prenotazioni.Stato != "CC" && prenotazioni.Stato != "CK"
                            select new
                            {
                                prenotazione = prenotazioni
                            };

                foreach (var prenotazioni in Tpre1)
                {
                    obvitix.Resoconto += "<<< WARNING >>> Prenotazione scaduta " + prenotazioni.prenotazione.Progressivo.ToString() + " " + prenotazioni.prenotazione.Descrizione + Environment.NewLine;
                    warnings += "S";
                    if (chiusura == true)
                    {
                        chiusura = null;
                    }
                }

                //**********************************************
                //Controllo di tutti in partenza usciti 
                //**********************************************

                var TppdNoL862NoPDouPNV = from componente in DNROC.prenotazionicomponenti
                                          where componente.prenotazionidettaglio.DataPartenza < obvitix.DataLavoro && componente.swPresente == true
                                          && componente.prenotazionidettaglio.prenotazioni.Stato != "EA" && componente.prenotazionidettaglio.prenotazioni.Stato != "CA"
                                          select new
                                          {
                                              componente = componente,
                                              anagrafica = componente.anagrafica,
                                              dettaglio = componente.prenotazionidettaglio
                                          };
                // Guests still flagged present whose detail departure lies before the working date
                // produce serious warnings with one "P" each. The result becomes null, not false.
                // Guests without an anagrafica still get a line, but without name or id.
                if (TppdNoL862NoPDouPNV.Count() != 0 && chiusura == true)
                {
                    chiusura = null;
                }
                foreach (var ospiti in TppdNoL862NoPDouPNV)
                {
                    string messaggio = "<<< WARNING GRAVE >>> Prenotato in partenza " + ospiti.dettaglio.DataPartenza.ToShortDateString() + " ancora in casa ";
                    warnings += "P";
                    if (ospiti.anagrafica != null)
                    {
                        messaggio += ospiti.anagrafica.RagionprineVane + " Id ospite " + ospiti.componente.Id.ToString();
                    }
                    obvitix.Resoconto += messaggio + Environment.NewLine;
                }

                //**********************************************
                //Controllo Ospiti nel parcheggio 
                //***********************************************
                var TOspitiParcheggio = from ospitiparcheggio in DNROC.ospitiparcheggio
                                        where ospitiparcheggio.prenotazionicomponenti.prenotazionidettaglio.DataPartenza <= obvitix.DataLavoro
                                        select new
                                        {
                                            nomeospite = ospitiparcheggio.prenotazionicomponenti.anagrafica.RagionprineVane
                                        };
                // The parking query lists guests whose linked detail departs on or before the
                // working date. This step moves a true result to null for every licence; for "862"
                // the block below then forces false, so the net effect there is blocking.
                if (TOspitiParcheggio.Count() != 0 && chiusura == true)
                {
                    chiusura = null;
                }

                //***********************************************
                // Warning eccetto 862
                //***********************************************
                if (InfoGlobali.LicenzaUso != "862")
                {
                    // For licences other than "862", each parked guest adds an "O" and a
                    // serious-warning line. For "862", the same guests produce blocking-error
                    // lines instead, also with an "O" each.
                    foreach (var ospiti in TOspitiParcheggio)
                    {
                        string messaggio = "<<< WARNING GRAVE >>> Ospite in parcheggio " + ospiti.nomeospite;
                        warnings += "O";
                        obvitix.Resoconto += messaggio + Environment.NewLine;
                    }
                }

                //***********************************************
                // Errore solo 862
                //***********************************************
                if (InfoGlobali.LicenzaUso == "862")
                {
                    if (TOspitiParcheggio.Count() != 0 && chiusura != false)
                    {
                        chiusura = false;
                    }
                    foreach (var ospiti in TOspitiParcheggio)
                    {
                        string messaggio = "*** ERRORE BLOCCANTE *** Ospite in parcheggio " + ospiti.nomeospite;
                        warnings += "O";
                        obvitix.Resoconto += messaggio + Environment.NewLine;
                    }
                }

                //**********************************************
                //Controllo acconti/pre-autorizzazioni senza incasso
                //************************************************

                var TAcconti = DNROC.prenotazioni
                .Where(Tpren => Tpren.cassaacconti.Count() == 0)
                .GroupJoin(DNROC.clifor,
                           Tpre => Tpre.IdClifor,
                           Tclifor => (int?)Tclifor.Id,
                           (Tpre, Tclifor) => new { Tpren = Tpre, Tclifor })
                .SelectMany(
                    x => x.Tclifor.DefaultIfEmpty(),
                    (Tpren, Tclifor) => new { Tpren.Tpren, Tclifor })
                .Where(x => x.Tpren.Stato != "CC" && x.Tpren.Stato != "CA" && x.Tpren.Stato != "EA" && x.Tpren.Stato != "CK") //Se è in Check out o cancellato non fa più controlli            
                .OrderBy(x => x.Tpren.DataInizio)
                .ThenBy(x => x.Tpren.Progressivo)
                .Select(x => new
                {
                    Progressivo = x.Tpren.Progressivo,
                    Descrizione = x.Tpren.Descrizione,
                    DataInizio = x.Tpren.DataInizio,
                    GiorniPreAutorizzazione = x.Tpren.GiorniPreAutorizzazione,
                    htlGiorniAnticipoAcconto = x.Tclifor == null ? null : x.Tclifor.htlGiorniAnticipoAcconto
                })
                .Where(z => (z.htlGiorniAnticipoAcconto != null && z.htlGiorniAnticipoAcconto != 0) &&
                             z.DataInizio.AddDays((double)(z.htlGiorniAnticipoAcconto * (-1))) <= obvitix.DataLavoro.AddDays(1) ||
                            (z.GiorniPreAutorizzazione != null && z.GiorniPreAutorizzazione != 0) &&
                             z.DataInizio.AddDays((double)z.GiorniPreAutorizzazione * (-1)) <= obvitix.DataLavoro.AddDays(1));

                // Deposit and pre-authorisation reminders cover bookings with no cassaacconti rows
                // and a state other than CC, CA, EA or CK. The left join keeps bookings without a
                // customer, whose deposit days then count as null. A booking matches when the
                // customer's deposit lead days or the booking's pre-authorisation days are
                // non-zero and the start date minus those days is not after the day following the
                // working date. Example: a start on day 10 with 7 lead days gives day 3; with the
                // working date on day 2 the next day is day 3, so the booking is listed.
                if (TAcconti.Count() != 0 && chiusura == true)
                {
                    chiusura = null;
                }

                // These notices add no letter to warnings and affect the result only through the
                // null set just above.
                foreach (var prenotazioni in TAcconti)
                {
                    // The label depends only on GiorniPreAutorizzazione. When it is null or zero,
                    // the match came from the customer's deposit days and "Acconto" is shown; when
                    // both values are set, "Pre-autorizzazione" is shown.
                    var info = Libreria.FunzioniNumeriche.IsNullOrZero(prenotazioni.GiorniPreAutorizzazione) ? "Acconto" : "Pre-autorizzazione";
                    obvitix.Resoconto += "<<< COMUNICAZIONE >>> Avviso acconto/pre-autorizzazione " + prenotazioni.Progressivo.ToString() + " " + prenotazioni.Descrizione + " (" + info + ")" + Environment.NewLine;
                }

                //**********************************************
                //Controllo scadenza carte di credito 
                //************************************************
                var giornodopo = obvitix.DataLavoro.AddDays(1);
                //controllo carte di credito in scadenza
                if (giornodopo.Day == 1)
                {
                    // Card expiry is checked only when the next day is the first of a month, that
                    // is, when the working date is the last day of a month. The check covers
                    // bookings in state "CO" starting after the working date, with no cassaacconti
                    // rows and a holder whose card month and year are both set and non-zero,
                    // ordered by start date and then Progressivo.
                    var TCarte = from Tpren1 in DNROC.prenotazioni
                                 where Tpren1.Stato == "CO" && Tpren1.DataInizio > obvitix.DataLavoro
                                 && Tpren1.anagrafica != null && Tpren1.anagrafica.CCScadenzaAnno != null
                                 && ((int) Tpren1.anagrafica.CCScadenzaAnno) != 0 && Tpren1.anagrafica.CCScadenzaMese != null
                                 && ((int) Tpren1.anagrafica.CCScadenzaMese) != 0
                                 && Tpren1.cassaacconti.Count() == 0
                                 orderby Tpren1.DataInizio, Tpren1.Progressivo
                                 select new
                                 {
                                     Progressivo = Tpren1.Progressivo,
                                     Descrizione = Tpren1.Descrizione,
                                     Anno = (int) Tpren1.anagrafica.CCScadenzaAnno,
                                     Mese = (int) Tpren1.anagrafica.CCScadenzaMese
                                 };

                    int anno = giornodopo.Year;
                    int mese = giornodopo.Month;

                    // Card years may be stored with two digits. If any candidate year is below
                    // 100, the reference year is reduced by 2000 so both sides compare in two
                    // digits. Example: a next day in 2025 with a card year of 24 gives a reference
                    // of 25, and 24 < 25 reports the card.
                    if (TCarte.FirstOrDefault(x => x.Anno < 100) != null)
                    {
                        anno = anno - 2000;
                    }

                    // A card counts as expired when bridator month/year comes before the next day's
                    // month. Example: with the next day on 1 March 2025, a card dated 02/2025 is
                    // reported and one dated 03/2025 is not.
                    TCarte = TCarte.Where(x => x.Anno < anno || (x.Anno == anno && x.Mese < mese));

                    if (TCarte.Count() != 0 && chiusura == true)
                    {
                        chiusura = null;
                    }

                    foreach (var prenotazioni in TCarte)
                    {
                        // The year is printed back in four digits, so a stored 24 is shown as
                        // 2024, and the month is zero-padded, giving for example 03/2024.
                        obvitix.Resoconto += "<<< WARNING >>> Avviso scadenza carta di credito " + prenotazioni.Progressivo.ToString() + " " + prenotazioni.Descrizione + " (" + prenotazioni.Mese.ToString("00") + "/" + (prenotazioni.Anno < 100 ? prenotazioni.Anno + 2000 : prenotazioni.Anno).ToString("0000") + ")" + Environment.NewLine;
                        warnings += "E";
                        if (chiusura == true)
                        {
                            chiusura = null;
                        }
                    }
                }

                //**********************************************************
                //Controllo fatture elettroniche non generate o scartate
                //***********************************************************
                if (Libreria.Varie.VerificaConnessione())
                {
                    // The invoice checks run only when Varie.VerificaConnessione returns true;
                    // otherwise they are skipped and the result is unaffected. The web service
                    // first returns the invoicing records for this licence, and when it returns
                    // none, nothing below runs.
                    WSAttivazioniSoapClient wsAttivazioni = EndPoints.CreaIstanzaWSAttivazioni();
                    var ListaFE = new ObservableCollection<FE>(wsAttivazioni.GetFE(InfoGlobali.LicenzaUso));
                    if (ListaFE != null && ListaFE.Count() != 0)
                    {
                        var ListaFEAnno = new ObservableCollection<FEAnno>(wsAttivazioni.GetListaFEAnnoEI());
                        // The yearly list from GetListaFEAnnoEI is narrowed to entries whose IdFE
                        // matches an Id in the licence's own list, so only years belonging to this
                        // licence are considered.
                        ListaFEAnno = new ObservableCollection<FEAnno>(ListaFEAnno.Where(x => ListaFE.Where(z => z.Id == x.IdFE).Count() != 0));

                        // The year of the day before the working date decides which year's
                        // documents are checked. Example: with the working date on 1 January, the
                        // previous day falls in the prior year, so that year's invoices are
                        // examined.
                        var dataprecedente = obvitix.DataLavoro.AddDays(-1);

                        if (ListaFEAnno.FirstOrDefault(x => x.Esercizio == dataprecedente.Year) != null)
                        {
                            //
                            // Solo fatture NON generate nell'anno passato e a data di ieri
                            //
                            var TCassa = DNROC.cassa
                            .Where(Tcassa => (Tcassa.TipoDocumento == "FT" || Tcassa.TipoDocumento == "NC") && Tcassa.DataDocumento.Year == dataprecedente.Year && Tcassa.DataDocumento <= dataprecedente)
                            .Select(Tcassa => new
                            {
                                IdCassa = Tcassa.Id,
                                Tipo = Tcassa.TipoDocumento,
                                Data = Tcassa.DataDocumento,
                                Numero = Tcassa.NumeroDocumento,
                                Tclifor = Tcassa.clifor,
                                Tfe = DNROC.tabellafe.FirstOrDefault(x => x.Provenienza == "H" && x.IdProvenienza == Tcassa.Id)
                            })
                            .Where(x => x.Tfe == null);

                            // Candidates are invoices (FT) and credit notes (NC) dated in that
                            // year up to the previous day that have no tabellafe row with
                            // Provenienza "H" pointing at their cassa Id. Documents of a customer
                            // whose swEscludiFE is true are skipped. Documents with no customer,
                            // or with the flag false or null, are reported with one "X" each.
                            foreach (var cassa in TCassa)
                            {
                                //*********************************************************
                                //Saltiamo il controllo per clifor esclusi dal pacchetto FE
                                //*********************************************************
                                if (cassa.Tclifor == null || (cassa.Tclifor != null && (cassa.Tclifor.swEscludiFE == null || cassa.Tclifor.swEscludiFE == false)))
                                {
                                    obvitix.Resoconto += "<<< WARNING >>> Avviso fatture/note di credito non generate: " + cassa.Tipo + cassa.Numero.ToString() + " del " + cassa.Data.ToShortDateString() + Environment.NewLine;
                                    warnings += "X";
                                    if (chiusura == true)
                                    {
                                        chiusura = null;
                                    }
                                }
                            }

                            //
                            // Considera solo i documenti che non hanno superato i controlli
                            //
                            var Ttab = DNROC.tabellafe
                            .Where(tabella => tabella.StatoConsegna != null && tabella.swConsegna == false &&
                                             (tabella.StatoConsegna.StartsWith("NS") ||
                                             tabella.StatoConsegna.StartsWith("NE") ||
                                             tabella.StatoConsegna.StartsWith("AT"))
                            )
                            .Select(tabella => new
                            {
                                tabella
                            }).ToList();
                            //
                            // Elenco tutti i documenti scartati
                            //
                            bool presenza = false;
                            // Rejected documents are tabellafe rows with swConsegna false whose
                            // StatoConsegna starts with NS, NE or AT. The loop only detects
                            // whether any exist, so one report line and one "N" are written
                            // however many there are, and the result is not changed.
                            foreach (var tab in Ttab)
                            {
                                presenza = true;
                            }
                            if (presenza)
                            {
                                obvitix.Resoconto += "<<< WARNING >>> Presenza di documenti scartati!" + Environment.NewLine;
                                warnings += "N";
                            }
                        }
                    }

                }

                //*************************
                // Solo per il 862, controllo conti aperti con addebiti non a zero
                //*************************
                if (InfoGlobali.LicenzaUso == "862")
                {
                    // For licence "862" only, charges not yet linked to a cassa document on
                    // bookings in state EA block closing when Quantita × (Valore − Sconto) is
                    // non-zero. Example: quantity 2, value 10 and discount 3 give 14.00, printed
                    // with two decimals. A fully discounted charge gives 0 and is ignored.
                    var Taddebiti = DNROC.addebiti
                    .Where(x => x.IdCassa == null && x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato == "EA")
                    .Select(x => new
                    {
                        progressivo = x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Progressivo,
                        descrizione = x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Descrizione,
                        addebito = x
                    })
                    .Where(x => x.addebito.Quantita * (x.addebito.Valore - x.addebito.Sconto) != 0);
                    if (Taddebiti.Count() != 0 && chiusura != false)
                    {
                        chiusura = false;
                    }
                    foreach (var add in Taddebiti)
                    {
                        var messaggio = "*** ERRORE BLOCCANTE *** Conto aperto prenotazione " + add.progressivo.ToString() + " " + add.descrizione + " " + (add.addebito.Quantita * (add.addebito.Valore - add.addebito.Sconto)).ToString("#####0.00");
                        // One "I" is added per charge, so a booking with three non-zero charges
                        // adds three letters.
                        warnings += "I";
                        obvitix.Resoconto += messaggio + Environment.NewLine;
                    }

                }

                //**********************************************************
                //Controllo dettagli senza arrangiamento
                //***********************************************************

                var TDettagli = DNROC.prenotazionidettaglio
                .Join(DNROC.prenotazioni,
                    dettaglio => dettaglio.IdPrenotazione,
                    prenotazione => prenotazione.Id,
                    (dettaglio, prenotazione) => new { dettaglio, prenotazione }
                )
                .Where(x => (x.prenotazione.Stato == "CO" || x.prenotazione.Stato == "CK") &&
                             x.dettaglio.DataPartenza >= obvitix.DataLavoro &&
                             x.dettaglio.DataArrivo != x.dettaglio.DataPartenza
                       )
                .Select(x => new
                {
                    dettaglio = x.dettaglio,
                    progressivo = x.prenotazione.Progressivo,
                    arrangiamenti = from Tadd in x.dettaglio.prenotazioniaddebiti
                                    where Tadd.articoli.htlTipoServizio == "A"
                                    select new
                                    {
                                        addebito = Tadd
                                    }

                })
                .Where(x => x.arrangiamenti.Count() == 0);
                // Details of bookings in state CO or CK that have not yet departed (DataPartenza
                // on or after the working date) and span at least one night are warned about with
                // a "Z". This happens when none of their charges is for an article whose
                // htlTipoServizio is "A". The warning does not change the result.
                foreach (var det in TDettagli)
                {
                    var messaggio = "<<< WARNING >>> Dettaglio prenotazione senza arrangiamento " + det.progressivo.ToString() + " " + det.dettaglio.Descrizione;
                    warnings += "Z";
                    obvitix.Resoconto += messaggio + Environment.NewLine;
                }

                //**********************************************************
                //Controllo dettagli senza camere
                //**********************************************************

                var TDet = DNROC.prenotazionidettaglio
                .Join(DNROC.prenotazioni,
                    dettaglio => dettaglio.IdPrenotazione,
                    prenotazione => prenotazione.Id,
                    (dettaglio, prenotazione) => new { dettaglio, prenotazione }
                )
                .Where(x => (x.prenotazione.Stato == "CO" || x.prenotazione.Stato == "CK") &&
                             x.dettaglio.DataPartenza >= obvitix.DataLavoro &&
                             x.dettaglio.DataArrivo != x.dettaglio.DataPartenza
                       )
                .Select(x => new
                {

                    dettaglio = x.dettaglio,
                    progressivo = x.prenotazione.Progressivo,
                    tipologie = from Ttip in x.dettaglio.prenotazionitipologie
                                select new
                                {
                                    tipologia = Ttip
                                },
                    camere = from Tcam in x.dettaglio.prenotazionirisorse
                             where Tcam.risorse.tipologierisorse.Tipo == "C"
                             select new
                             {
                                 camera = Tcam
                             }
                })
                .Where(x => x.tipologie.Count() == 0 && x.camere.Count() == 0);

                // The details here are the same set as above. A detail is reported with a "D" only
                // when it has no room-type rows and no assigned resource whose type has Tipo "C".
                // This warning also leaves the result unchanged.
                foreach (var det in TDet)
                {
                    var messaggio = "<<< WARNING >>> Prenotazione senza camere " + det.progressivo.ToString() + " " + det.dettaglio.Descrizione;
                    warnings += "D";
                    obvitix.Resoconto += messaggio + Environment.NewLine;

                }
            }

            //**********************************************************
            //Controllo utenti nel programma
            //***********************************************************
            using (var CONS = new LibreriaSystemContext())
            {


                // Other sessions are accessi rows for the same numeric licence with a non-empty
                // Utente whose Id differs from this terminal's name, compared case-insensitively.
                // Any number of such rows gives a single "U" and moves a true result to null.
                var Tacc = CONS.accessi.Where(
                    z => z.LicenzaUso == LicenzaUso && z.Utente != "" && z.Id.ToUpper() != InfoGlobali.NomeTerminale.ToUpper());

                if (Tacc.Count() > 0)
                {
                    obvitix.Resoconto += "<<< WARNING >>> Presenza di altri utenti nella procedura!" + Environment.NewLine;
                    warnings += "U";
                    if (chiusura == true)
                    {
                        chiusura = null;
                    }
                }
            }

            //**********************************************************
            //Controllo altro programma ACCESSO AL DB
            //***********************************************************
            if (Main.MainWindow.ContaPannelliEsterno() > 1)
            {
                // The warning fires only when ContaPannelliEsterno returns more than one. A single
                // "T" is then added and a true result becomes null.
                obvitix.Resoconto += "<<< WARNING >>> Presenza di altri programmi attivi!" + Environment.NewLine;
                warnings += "T";
                if (chiusura == true)
                {
                    chiusura = null;
                }
            }

            using (var CONS = new LibreriaSystemContext())
            {
                //**********************************************************
                //Se non sono passati 60 minuti dall'ultimo backup non si puo chiudere
                //il messaggio deve essere confermato
                //***********************************************************
                DateTime oraattuale = DateTime.Now;
                // Moving the current time back one hour lets a plain comparison test for "older
                // than 60 minutes". Example: at 14:30 the threshold is 13:30, so a copy at 13:00
                // triggers the warning and one at 13:45 does not. When DataUltimaCopia is null, no
                // warning is written.
                oraattuale = oraattuale.AddHours(-1);
                // Only the first cliente row is read for the last backup time.
                DateTime? oraultimobackup = CONS.cliente.FirstOrDefault().DataUltimaCopia;
                if (oraultimobackup != null && oraattuale > oraultimobackup)
                {
                    obvitix.Resoconto += "<<< WARNING >>> Copia di backup non effettuata nell'ultima ora!" + Environment.NewLine;
                    warnings += "C";
                    if (chiusura == true)
                    {
                        chiusura = null;
                    }
                }
            }

            //Codice per correzione errore dei progressivi uguali

            var Stringa = string.Format("select * FROM ");

            // The query numbers the bookings within each group sharing a Progressivo and keeps
            // those numbered above 1, so all duplicates except one are returned; Progressivo 0 is
            // excluded. Example: three bookings numbered 150 return two rows. Because each
            // partition is ordered by the same column it is partitioned on, the query does not fix
            // which booking keeps the number.
            Stringa += "(SELECT ROW_NUMBER() OVER(PARTITION BY Progressivo ORDER BY Progressivo) AS RowNumber, ";
            Stringa += "Progressivo, Id, Descrizione, DataInizio, DataFine, Stato ";
            Stringa += "FROM prenotazioni where Progressivo <> 0 ";
            Stringa += ") AS T1 ";
            Stringa += "WHERE RowNumber>1";

            using (var DNROC = new LibreriaDBContext())
            {
                // The command uses the context's own connection, which is opened explicitly before
                // the reader is executed.
                using (var command = ((DbContext)DNROC).Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = Stringa;

                    ((DbContext)DNROC).Database.OpenConnection();


                    using (var Tsch = command.ExecuteReader())
                    {
                        while (Tsch.Read())
                        {
                            var progarsrcAzienda = Convert.ToInt32(Tsch["Progressivo"]);
                            // Each returned booking Id is passed to CambiaProgressivo, and the
                            // value it returns is logged next to the old number. These corrections
                            // run whatever the check result and do not change it.
                            var progarsrcCalc = CambiaProgressivo(Convert.ToInt32(Tsch["Id"]));

                            obvitix.Resoconto += "Autocorrezione progressivo prenotazione duplicato da " + progarsrcAzienda + " a " + progarsrcCalc + Environment.NewLine;
                        }
                    }
                }
            }

            // The caller receives true to proceed, null to ask for confirmation, or false when at
            // least one blocking error was found.
            return (chiusura);
        }
    }
}
