/*
 * Decides which kind of cancellation a cash document allows, and builds the negative receipt that
 * voids one. ControlloCancellazioneScontrino reads the document, its rows, linked charges or
 * tourist-tax rows and point-of-charge registrations in one context, and returns a two-letter
 * code. CreazioneRicevutaNegativa loads the original and copies it with its amounts sign-flipped.
 * It asks the fiscal register to void the receipt, and saves the copy only when the register
 * returns no error text. It then marks the original cancelled and can also detach its charges and
 * reduce tourist tax already recorded. The two short overloads forward to a four-argument
 * CreazioneRicevutaNegativaStorno, passing null for the argument they lack.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using CassaHotel.Model;
using Libreria;
using Libreria.Model;
using System.Windows;
using System.Windows.Threading;
using GestioneAnagrafica.Model;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// The result starts as "TC" and is replaced only by the checks below. When origin is not
        /// "R" and there are neither service rows nor tourist-tax rows, the result is "AC".
        /// </summary>
        internal string ControlloCancellazioneScontrino(int idcassa, DateTime datalavoro)
        {
            string tipocancellazione = "TC";
            Libreria.Model.cassa recordcassa;
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // First throws if no cassa row has this id, so the caller must pass an existing
                // document.
                recordcassa = ctx.cassa.First(x => x.Id == idcassa);
                // Billing type "D" gives "FD" at once and skips every other check.
                if (recordcassa.TipoFatturazione == "D")
                    tipocancellazione = "FD";
                else
                    if (recordcassa.Provenienza != "R")
                    if (ctx.cassadettaglio.FirstOrDefault(x => x.IdCassa == idcassa && x.IdServizi != null) != null)
                    {
                        // Used when origin is not "R" and at least one detail row has a service.
                        // The query is deferred, so each FirstOrDefault below runs it again
                        // against the database.
                        var source = ctx.addebiti.Where(Tadd => Tadd.IdCassa == idcassa).Select(Tadd => new
                        {
                            componente = Tadd.prenotazionicomponenti,
                            datapartenza = Tadd.prenotazionicomponenti.prenotazionidettaglio.DataPartenza,
                            statoprenotazione = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato
                        }).Distinct();
                        // "AD" when no linked component has swPresente other than true, or any
                        // booking has state "EA". An empty source also gives "AD", because
                        // FirstOrDefault then returns null.
                        if (source.FirstOrDefault(x => x.componente.swPresente != true) == null || source.FirstOrDefault(x => x.statoprenotazione == "EA") != null)
                            tipocancellazione = "AD";
                        // Only when still "TC" and the working date equals the document date.
                        // Example: one component with swPresente false, and one present component
                        // departing on datalavoro; no row matches the inner test, so the result
                        // becomes "TR".
                        if (datalavoro == recordcassa.DataDocumento && tipocancellazione == "TC")
                            if (source.FirstOrDefault(x => x.componente.swPresente != false && x.datapartenza != datalavoro) == null)
                                tipocancellazione = "TR";
                    }
                    else
                    if (ctx.cassatassasoggiorno.FirstOrDefault(x => x.IdCassa == idcassa) != null)
                    {
                        // Same checks as the charges branch, reached through tourist-tax rows;
                        // these have no booking-state column, so the "EA" test is absent.
                        var source = ctx.cassatassasoggiorno.Where(Ttax => Ttax.IdCassa == idcassa).Select(Ttax => new
                        {
                            componente = Ttax.prenotazionicomponenti,
                            datapartenza = Ttax.prenotazionicomponenti.prenotazionidettaglio.DataPartenza
                        }).Distinct();
                        if (source.FirstOrDefault(x => x.componente.swPresente != true) == null)
                            tipocancellazione = "AD";
                        if (datalavoro == recordcassa.DataDocumento && tipocancellazione == "TC")
                            if (source.FirstOrDefault(x => x.componente.swPresente != false && x.datapartenza != datalavoro) == null)
                                tipocancellazione = "TR";
                    }
                    else
                        tipocancellazione = "AC";
                else
                {
                    // Origin "R": if no registration points at this document, the result stays
                    // "TC".
                    var recordgestionepuntiaddebito = ctx.gestionepuntiaddebito.FirstOrDefault(z => z.IdCassa == idcassa);
                    if (recordgestionepuntiaddebito != null)
                    {
                        // Looks for another registration of the same point and date whose state is
                        // not "C". Finding none gives "CR"; finding one keeps "TC".
                        recordgestionepuntiaddebito = ctx.gestionepuntiaddebito.FirstOrDefault(z => z.Id != recordgestionepuntiaddebito.Id && z.IdPuntiAddebito == recordgestionepuntiaddebito.IdPuntiAddebito && z.DataRegistrazione == recordgestionepuntiaddebito.DataRegistrazione && z.Stato != "C");
                        if (recordgestionepuntiaddebito == null)
                            tipocancellazione = "CR";
                    }
                }
            }
            return tipocancellazione;
        }

        /// <summary>
        /// Builds the voiding copy in memory, sends the void to the register, and writes to the
        /// database only after the register reports no error.
        /// </summary>
        internal void CreazioneRicevutaNegativa(DateTime dataLavoro, int idcassa, bool swrecuperoaddebiti, Libreria.Model.datirt datiRT)
        {
            // Multiplier for the nullable amounts. Non-nullable amounts below use decimal.MinusOne
            // instead.
            int num = -1;
            CassaHotel.Model.Cassa cassa = CaricaDatiCassa(idcassa, true);
            // The structure supplies the company and activity codes used for the new document
            // number.
            CassaHotel.Model.Strutturericettive strutturericettive = CaricaStrutture().FirstOrDefault(x => x.Id == cassa.IdStrutturaRicettiva);
            CassaHotel.Model.Cassa cassa2 = new CassaHotel.Model.Cassa();
            // After copying, every list is replaced with an empty one. Only detail, deposit,
            // payment and VAT rows are refilled below; suspended items and charges stay empty.
            GestioneDB.CopiaProprieta(cassa, cassa2);
            cassa2.TipoFatturazione = "D";
            cassa2.ListaDettaglio = new ObservableCollection<CassaHotel.Model.Cassadettaglio>();
            cassa2.ListaIncassi = new ObservableCollection<CassaHotel.Model.Cassaincassi>();
            cassa2.ListaSospesi = new ObservableCollection<CassaHotel.Model.Partite>();
            cassa2.ListaAcconti = new ObservableCollection<CassaHotel.Model.Cassaacconti>();
            cassa2.ListaIva = new ObservableCollection<CassaHotel.Model.Cassaiva>();
            cassa2.ListaAddebiti = new ObservableCollection<CassaHotel.Model.Addebiti>();
            // Id 0 and cleared receipt fields describe a document not yet stored or printed.
            // NumeroFiscaleAnnullato keeps the original's fiscal number as the link.
            cassa2.Id = 0;
            cassa2.DataDocumento = dataLavoro;
            cassa2.NumeroFiscaleAnnullato = cassa.NumeroFiscale;
            cassa2.NumeroFiscale = null;
            cassa2.NumeroScontrino = null;
            cassa2.NumeroChiusuraRegCassa = null;
            cassa2.MatricolaRegCassa = null;
            decimal num2;
            // Null totals stay null; a value such as 120.50 becomes -120.50.
            if (cassa2.TotaleComplessivo.HasValue)
            {
                CassaHotel.Model.Cassa cassa3 = cassa2;
                num2 = cassa2.TotaleComplessivo.GetValueOrDefault() * num;
                cassa3.TotaleComplessivo = num2;
            }
            if (cassa2.TotaleDocumento.HasValue)
            {
                CassaHotel.Model.Cassa cassa3 = cassa2;
                num2 = cassa2.TotaleDocumento.GetValueOrDefault() * num;
                cassa3.TotaleDocumento = num2;
            }
            if (cassa2.NettoAPagare.HasValue)
            {
                CassaHotel.Model.Cassa cassa3 = cassa2;
                num2 = cassa2.NettoAPagare.GetValueOrDefault() * num;
                cassa3.NettoAPagare = num2;
            }
            if (cassa2.TassaSoggiorno.HasValue)
            {
                CassaHotel.Model.Cassa cassa3 = cassa2;
                num2 = cassa2.TassaSoggiorno.GetValueOrDefault() * num;
                cassa3.TassaSoggiorno = num2;
            }
            if (cassa2.Sconto.HasValue)
            {
                CassaHotel.Model.Cassa cassa3 = cassa2;
                num2 = cassa2.Sconto.GetValueOrDefault() * num;
                cassa3.Sconto = num2;
            }
            if (cassa2.ScontoCassa.HasValue)
            {
                CassaHotel.Model.Cassa cassa3 = cassa2;
                num2 = cassa2.ScontoCassa.GetValueOrDefault() * num;
                cassa3.ScontoCassa = num2;
            }
            if (cassa2.CorrispettivoNonPagato.HasValue)
            {
                CassaHotel.Model.Cassa cassa3 = cassa2;
                num2 = cassa2.CorrispettivoNonPagato.GetValueOrDefault() * num;
                cassa3.CorrispettivoNonPagato = num2;
            }
            // Takes the next number of the "CASSA" sequence for the structure's company, activity,
            // document year and section.
            cassa2.NumeroDocumento = Varie.GetNumerazione("CASSA", strutturericettive.CodiceAzienda, strutturericettive.CodiceAttivita, cassa2.DataDocumento.Year, (int)cassa2.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(cassa2.TipoDocumento, false), true);
            // Each detail row gets Id and IdCassa set to 0, and Valore and ValoreUnitario negated
            // when present.
            foreach (CassaHotel.Model.Cassadettaglio item in cassa.ListaDettaglio)
            {
                CassaHotel.Model.Cassadettaglio cassadettaglio = new CassaHotel.Model.Cassadettaglio();
                GestioneDB.CopiaProprieta(item, cassadettaglio);
                cassadettaglio.Id = 0;
                cassadettaglio.IdCassa = 0;
                if (cassadettaglio.Valore.HasValue)
                {
                    var cassadettaglio2 = cassadettaglio;
                    num2 = cassadettaglio.Valore.GetValueOrDefault() * num;
                    cassadettaglio2.Valore = num2;
                }
                if (cassadettaglio.ValoreUnitario.HasValue)
                {
                    var cassadettaglio3 = cassadettaglio;
                    num2 = cassadettaglio.ValoreUnitario.GetValueOrDefault() * num;
                    cassadettaglio3.ValoreUnitario = num2;
                }
                cassa2.ListaDettaglio.Add(cassadettaglio);
            }

            // For deposits only Utilizzo is negated; the other copied fields are left unchanged.
            foreach (CassaHotel.Model.Cassaacconti listaAcconti in cassa.ListaAcconti)
            {
                CassaHotel.Model.Cassaacconti cassaacconti = new CassaHotel.Model.Cassaacconti();
                GestioneDB.CopiaProprieta(listaAcconti, cassaacconti);
                cassaacconti.Utilizzo = (cassaacconti.Utilizzo * decimal.MinusOne);
                cassa2.ListaAcconti.Add(cassaacconti);
            }

            // Payments get Id 0 and a negated Valore.
            foreach (CassaHotel.Model.Cassaincassi listaIncasso in cassa.ListaIncassi)
            {
                CassaHotel.Model.Cassaincassi cassaincassi = new CassaHotel.Model.Cassaincassi();
                GestioneDB.CopiaProprieta(listaIncasso, cassaincassi);
                cassaincassi.Id = 0;
                cassaincassi.Valore = (cassaincassi.Valore * decimal.MinusOne);
                cassa2.ListaIncassi.Add(cassaincassi);
                // The payment type gets bridator own copy so the new payment row does not share the
                // object loaded with the original.
                CassaHotel.Model.Tipiincassi tipiincassi = new CassaHotel.Model.Tipiincassi();
                GestioneDB.CopiaProprieta(listaIncasso.TipoIncasso, tipiincassi);
                cassaincassi.TipoIncasso = tipiincassi;
            }

            // VAT rows get Id 0, with taxable and tax amounts negated; for example 100 and 10
            // become -100 and -10.
            foreach (CassaHotel.Model.Cassaiva listaIva in cassa.ListaIva)
            {
                CassaHotel.Model.Cassaiva cassaiva = new CassaHotel.Model.Cassaiva();
                GestioneDB.CopiaProprieta(listaIva, cassaiva);
                cassaiva.Id = 0;
                cassaiva.Imponibile = (cassaiva.Imponibile * decimal.MinusOne);
                if (cassaiva.Imposta.HasValue)
                {
                    var cassaiva2 = cassaiva;
                    num2 = cassaiva.Imposta.GetValueOrDefault() * num;
                    cassaiva2.Imposta = num2;
                }
                cassa2.ListaIva.Add(cassaiva);
            }

            // The PDF flag is set on the original, which is the object sent to the register. A
            // non-empty email address forces it on.
            cassa.swPdf = datiRT.swStampaPdf;
            if (!string.IsNullOrEmpty(datiRT.IndirizzoEmail))
                cassa.swPdf = true;

            LibreriaModelStampe.Model.RispostaRT rispostaRT;
            // Any non-empty Risposta returns at once, so nothing is saved and the original is not
            // marked cancelled.
            rispostaRT = LibreriaStampe.Hotel.ContoHotel.Metodi.AnnullaScontrinoRT(cassa, datiRT);
            if (!string.IsNullOrEmpty(rispostaRT.Risposta))
                return;

            // The fiscal number is built as receipt-closure-serial. Convert.ToInt32 throws if the
            // register returns non-numeric receipt or closure numbers.
            if (!string.IsNullOrEmpty(rispostaRT.NrScontrino))
            {
                cassa2.NumeroScontrino = Convert.ToInt32(rispostaRT.NrScontrino);
                cassa2.NumeroChiusuraRegCassa = Convert.ToInt32(rispostaRT.NrChiusura);
                cassa2.MatricolaRegCassa = rispostaRT.Matricola;
                cassa2.NumeroFiscale = rispostaRT.NrScontrino + "-" + rispostaRT.NrChiusura + "-" + rispostaRT.Matricola;
            }
            // Saves the negative document. The register data stored next is keyed by cassa2.Id, so
            // it must follow this call.
            Aggiorna(cassa2);

            if (!string.IsNullOrEmpty(rispostaRT.NrScontrino))
            {
                // Stores the register reply under "H" for the new document, reads it back, and
                // copies the caller's PDF and email choices. Both are cleared when the register
                // reports swPdf false.
                LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT("H", cassa2.Id, cassa2.DataDocumento, (int)cassa2.Sezionale, rispostaRT);
                Libreria.Model.datirt datirt = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("H", cassa2.Id);
                datirt.swStampaPdf = datiRT.swStampaPdf;
                datirt.IndirizzoEmail = datiRT.IndirizzoEmail;
                if (!rispostaRT.swPdf)
                {
                    datirt.swStampaPdf = false;
                    datirt.IndirizzoEmail = string.Empty;
                }
                LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT(datirt);
            }
            // Runs whenever the register returned no error, even if no receipt number came back.
            AggiornaAnnullato(cassa.Id);

            // Charges and tourist tax are touched only when the caller asks for recovery.
            if (!swrecuperoaddebiti)
                return;

            // Clears IdCassa on each charge of the original, saving after each row, so those
            // charges no longer point at the cancelled document.
            using var ctx = new Libreria.DataContext.LibreriaDBContext();
            foreach (CassaHotel.Model.Addebiti listaAddebito in cassa.ListaAddebiti)
            {
                Libreria.Model.addebiti addebiti = ctx.addebiti.FirstOrDefault(x => x.Id == listaAddebito.Id);
                addebiti.IdCassa = null;
                ctx.SaveChanges();
            }
            // Tax rows are loaded with their component and copied into a collection. The query is
            // fully read before the loop saves changes.
            IQueryable<Libreria.Model.cassatassasoggiorno> source = ctx.cassatassasoggiorno.Include("prenotazionicomponenti").Where(Tcts => Tcts.IdCassa == cassa.Id);
            ObservableCollection<Libreria.Model.cassatassasoggiorno> collection = new ObservableCollection<Libreria.Model.cassatassasoggiorno>(source);
            foreach (Libreria.Model.cassatassasoggiorno item in collection)
            {
                // Replaces the component's recorded tourist tax with the SottraiValore result of
                // that amount and the row's Valore.
                item.prenotazionicomponenti.TassaSoggiornoEffettuata = Libreria.FunzioniNumeriche.SottraiValore(item.prenotazionicomponenti.TassaSoggiornoEffettuata, item.Valore);
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Overload without a deposit document; passes null for idcassaacconto.
        /// </summary>
        internal void CreazioneRicevutaNegativaStorno(CassaHotel.Model.Cassa cassanegativa, ObservableCollection<CassaHotel.Model.StornoTassaSoggiorno> listatassestorno, LibreriaModelStampe.Model.RispostaRT rispostaRT)
        {
            CreazioneRicevutaNegativaStorno(cassanegativa, null, listatassestorno, rispostaRT);
        }

        /// <summary>
        /// Overload without tax reversals; passes null for the list of tax reversals.
        /// </summary>
        internal void CreazioneRicevutaNegativaStorno(CassaHotel.Model.Cassa cassanegativa, int? idcassaacconto, LibreriaModelStampe.Model.RispostaRT rispostaRT)
        {
            CreazioneRicevutaNegativaStorno(cassanegativa, idcassaacconto, null, rispostaRT);
        }
    }
}
