/*
 * Handles the cash documents of the hotel till when one is reversed, and reads a few related
 * details. CreazioneRicevutaPositiva builds an unsaved copy of a stored document dated on the
 * working day. CreazioneRicevutaNegativaStorno turns a loaded document into its negative, adds the
 * fiscal printer data and saves it through Aggiorna. It then lowers the tourist tax recorded on
 * reservation guests, using the differences that LeggiTasseStornabili computes.
 * CambiaCassaAnnullammento moves charges to another document, while GetIncassiCaparra and
 * VisualizzaPagante only read data; every method that queries opens its own LibreriaDBContext and
 * disposes it before returning.
 */
using System.Collections.ObjectModel;

using Libreria;
using CassaHotel.Model;
using Libreria.Model;
using Libreria.Entity;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;


using Cursors = System.Windows.Input.Cursors;
using CassaHotel.Codici.DataAccess;
using System.Data;
using System.Windows;
using Libreria.Resources.Languages;
using LibreriaStampe.GestioneStampe;
using LibreriaStampe.GestioneStampe.Stampa;
using LibreriaStampe.Rtf;
using System.Linq;
using System;
using LibreriaHotel;
using LibreriaHotel.Model;
using LibreriaHotel.DataAccess;
using BaseFunzioni = LibreriaStampe.GestioneStampe.BaseFunzioni;
using System.Windows.Controls;
using Libreria.Comunicazioni;
using Controlli;
using LibreriaStampe.GestioneStampe.StampaCuc;
using CassaHotel.Utilita;
using LibreriaModelStampe.Model;
using LibreriaFatturazioneElettronica;
using LibreriaModelStampe.Costanti;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {

        /// <summary>
        /// Expects a document already loaded with its lists. The negation below changes the
        /// caller's object in place. The negative document is stored first, and the tax reductions
        /// are written after it, each with its own SaveChanges.
        /// </summary>
        internal void CreazioneRicevutaNegativaStorno(Cassa cassanegativa, int? idcassaacconto, ObservableCollection<StornoTassaSoggiorno> listatassestorno, RispostaRT rispostaRT)
        {
            // Multiplying every amount by -1 turns the loaded document into bridator mirror image; Id
            // is reset so Aggiorna stores it as a new row instead of overwriting the original.
            int m = -1;
            cassanegativa.Id = 0;
            cassanegativa.TotaleComplessivo = cassanegativa.TotaleComplessivo * m;
            cassanegativa.TotaleDocumento = cassanegativa.TotaleDocumento * m;
            cassanegativa.NettoAPagare = cassanegativa.NettoAPagare * m;
            cassanegativa.TassaSoggiorno = cassanegativa.TassaSoggiorno * m;
            cassanegativa.Sconto = cassanegativa.Sconto * m;
            cassanegativa.ScontoCassa = cassanegativa.ScontoCassa * m;
            foreach (Cassadettaglio item in cassanegativa.ListaDettaglio)
            {
                item.Valore = item.Valore * m;
                item.ValoreUnitario = item.ValoreUnitario * m;
            }
            foreach (Cassaincassi item in cassanegativa.ListaIncassi)
            {
                item.Valore = item.Valore * m;
            }
            foreach (Cassaiva item in cassanegativa.ListaIva)
            {
                item.Imponibile = item.Imponibile * m;
                item.Imposta = item.Imposta * m;
            }
            // A non-empty Risposta ends the method here, after the in-memory negation, so nothing
            // is stored, no deposit is linked and no tax record changes.
            if (!string.IsNullOrEmpty(rispostaRT.Risposta)) return;
            if (!string.IsNullOrEmpty(rispostaRT.NrScontrino))
            {
                // Receipt and closure numbers must parse as 16-bit integers. NumeroFiscale joins
                // receipt, closure and serial with dashes, so receipt 12 and closure 345 give
                // 12-345- followed by the serial.
                cassanegativa.NumeroScontrino = Convert.ToInt16(rispostaRT.NrScontrino);
                cassanegativa.NumeroChiusuraRegCassa = Convert.ToInt16(rispostaRT.NrChiusura);
                cassanegativa.MatricolaRegCassa = rispostaRT.Matricola;
                cassanegativa.NumeroFiscale = rispostaRT.NrScontrino + "-" + rispostaRT.NrChiusura + "-" + rispostaRT.Matricola;
            }
            if(idcassaacconto.HasValue)
            {
                using (var context = new LibreriaDBContext())
                {
                    // A copy of the first deposit row of document idcassaacconto is attached, not
                    // the entity tracked by this context, which is disposed right after.
                    var t = context.cassaacconti.FirstOrDefault(x=>x.IdCassa == idcassaacconto);
                    var tt = new Cassaacconti();
                    GestioneDB.CopiaProprieta(t, tt);
                    // TotaleDocumento is already negated above, so a second multiplication by -1
                    // gives a positive amount: an original total of 120 became -120, and Utilizzo
                    // is 120.
                    tt.Utilizzo = (cassanegativa.TotaleDocumento * m).ToDecimal();
                    cassanegativa.ListaAcconti.Add(tt);
                }
            }
            // The guest tax records below change only after this call returns, so if Aggiorna
            // throws, the recorded tourist tax stays as it was.
            Aggiorna(cassanegativa);
            // Eliminazione delle tasse di soggiorno effettuate (solo stornate)
            if (listatassestorno != null && listatassestorno.Count() != 0)
            {
                using (var context = new LibreriaDBContext())
                {
                    foreach (var itemcts in listatassestorno)
                    {
                        // First throws when a listed component no longer exists, and the earlier
                        // iterations stay saved.
                        var tpc = context.prenotazionicomponenti.First(x => x.Id == itemcts.IdPrenotazioniComponenti); // Alla fine dovrebbe ritornare solo 1
                        // Differenza from LeggiTasseStornabili is zero or negative, so adding it
                        // lowers the recorded tax: 10 plus -4 gives 6.
                        tpc.TassaSoggiornoEffettuata = FunzioniNumeriche.AggiungiValore(tpc.TassaSoggiornoEffettuata, itemcts.Differenza);
                        context.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Returns an unsaved copy of document idcassa dated dataLavoro, with Id 0, document number
        /// 0 and the fiscal printer fields cleared, for the caller to store.
        /// </summary>
        internal Cassa CreazioneRicevutaPositiva(DateTime dataLavoro, int idcassa)
        {
            Cassa cassaoriginale = CaricaDatiCassa(idcassa);
            // Carico dati struttura 
            var TS = CaricaStrutture().FirstOrDefault(x => x.Id == cassaoriginale.IdStrutturaRicettiva);

            Cassa n = new Cassa();
            GestioneDB.CopiaProprieta(cassaoriginale, n);
            // The copy is always marked TipoFatturazione D and TipoCalcolo M, whatever values the
            // original had.
            n.TipoFatturazione = "D";
            // Fresh lists stop the copy from sharing collections with the original. Sospesi and
            // addebiti stay empty, while dettaglio, acconti, incassi and iva are refilled below.
            n.ListaDettaglio  = new ObservableCollection<Cassadettaglio>();
            n.ListaIncassi = new ObservableCollection<Cassaincassi>();
            n.ListaSospesi = new ObservableCollection<Partite>();
            n.ListaAcconti = new ObservableCollection<Cassaacconti>();
            n.ListaIva = new ObservableCollection<Cassaiva>();
            n.ListaAddebiti = new ObservableCollection<Addebiti>();
            n.Id = 0;
            n.DataDocumento = dataLavoro;
            n.NumeroDocumento = 0;
            n.NumeroFiscale = null;
            n.NumeroScontrino = null;
            n.NumeroChiusuraRegCassa = null;
            n.MatricolaRegCassa = null;
            n.TipoCalcolo = "M";
            foreach (Cassadettaglio itemdettaglio in cassaoriginale.ListaDettaglio)
            {
                var cd = new Cassadettaglio();
                GestioneDB.CopiaProprieta(itemdettaglio, cd);
                // Id and IdCassa are zeroed so that each line becomes a new row with no link to
                // the original document.
                cd.Id = 0;
                cd.IdCassa = 0;
                n.ListaDettaglio.Add(cd);
            }
            foreach (var item in cassaoriginale.ListaAcconti)
            {
                // Deposit rows are copied with their Id and IdCassa unchanged, unlike the other
                // three lists.
                var cd = new Cassaacconti();
                GestioneDB.CopiaProprieta(item, cd);
                n.ListaAcconti.Add(cd);
            }
            foreach (Cassaincassi item in cassaoriginale.ListaIncassi)
            {
                var cd = new Cassaincassi();
                GestioneDB.CopiaProprieta(item, cd);
                // Only Id is reset here; IdCassa keeps the value copied from the original row. The
                // IVA rows below are handled the same way.
                cd.Id = 0;
                n.ListaIncassi.Add(cd);
            }
            foreach (Cassaiva item in cassaoriginale.ListaIva)
            {
                var cd = new Cassaiva();
                GestioneDB.CopiaProprieta(item, cd);
                cd.Id = 0;
                n.ListaIva.Add(cd);
            }
            return n;
        }

        /// <summary>
        /// Returns a copy of the first payment row for the document, or an empty Cassaincassi when
        /// there is none, so callers never get null.
        /// </summary>
        internal Cassaincassi GetIncassiCaparra(int idcassa)
        {
            Cassaincassi ci = new Cassaincassi();
            using (var context = new LibreriaDBContext())
            {
                // Ricerco il primo dato valorizzato
                var ck = context.cassaincassi.FirstOrDefault(x => x.IdCassa == idcassa);
                if (ck != null)
                {
                    GestioneDB.CopiaProprieta(ck, ci);
                }
            }
            return ci;
        }

        /// <summary>
        /// Moves every room charge from the cancelled document to bridator replacement so the charges
        /// stay linked to a live document.
        /// </summary>
        internal void CambiaCassaAnnullammento(int idcassaannullata, int idcassanuova)
        {
            using (var context = new LibreriaDBContext())
            {
                // Hotel
                var lista = context.addebiti.Where(x => x.IdCassa == idcassaannullata).ToList();
                // ToList runs the query once before the loop changes IdCassa, so the changed rows
                // are not filtered again during the iteration.
                foreach(var item in lista)
                {
                    item.IdCassa = idcassanuova;
                    // Saving per item commits each move on bridator own; an empty list saves nothing.
                    GestioneDB.Salvadati(context);
                }
            }
        }
        
        /// <summary>
        /// For each tourist tax row on document idcassa, recomputes the tax now due for the guest
        /// from the structure's parameters, the stay dates, the exemption and the booking date. It
        /// then returns how much of the recorded tax can be reversed.
        /// </summary>
        internal ObservableCollection<StornoTassaSoggiorno> LeggiTasseStornabili(int idstruttura, int idcassa)
        {
            Parametritassasoggiorno pts = LibreriaHotelProvider.GetParametriTassaSoggiorno(idstruttura);
            var n = new ObservableCollection<StornoTassaSoggiorno>();
            using (var context = new LibreriaDBContext())
            {
                // The Include paths load the component, the stay detail and the reservation, which
                // the loop reads for dates and exemption.
                var lt = context.cassatassasoggiorno.
                        Include("prenotazionicomponenti").
                        Include("prenotazionicomponenti.prenotazionidettaglio").
                        Include("prenotazionicomponenti.prenotazionidettaglio.prenotazioni").
                        Where(x => x.IdCassa == idcassa);
                foreach (cassatassasoggiorno item in lt)
                {
                    var nc = new StornoTassaSoggiorno(); 
                    nc.IdPrenotazioniComponenti = item.IdPrenotazioniComponenti;
                    // ImportoPrecedente keeps the amount charged on this document; Differenza is
                    // measured against the guest's total recorded tax instead.
                    nc.ImportoPrecedente = item.Valore;
                    var importodaapplicare = VarieHotel.CalcoloTassaSoggiorno(pts, item.prenotazionicomponenti.prenotazionidettaglio.DataArrivo, item.prenotazionicomponenti.prenotazionidettaglio.DataPartenza, 
                        item.prenotazionicomponenti.EsenzioneTassaSoggiorno, item.prenotazionicomponenti.DecorrenzaEsenzioneTassaSoggiorno, item.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.DataPrenotazione);
                    // The amount due minus the amount recorded: 6 due against 10 recorded gives
                    // -4, while 12 due against 10 gives 2, which the next line clamps to 0, so a
                    // reversal can only lower the tax.
                    nc.Differenza = importodaapplicare.ToDecimal() - item.prenotazionicomponenti.TassaSoggiornoEffettuata.ToDecimal();
                    if (nc.Differenza > 0) nc.Differenza = 0;
                    n.Add(nc);
                }
            }
            return n;
        }

        /// <summary>
        /// Builds a multi-line text for document idcassa. It returns null when the document is
        /// missing, or when the document has no payer and no other document refers to it.
        /// </summary>
        internal string VisualizzaPagante(int idcassa)
        {
            string stringarisp = null;
            using (var context = new LibreriaDBContext())
            {
                var itemcassa = context.cassa.FirstOrDefault(x => x.Id == idcassa);
                if (itemcassa != null)
                {
                    // Cerco le prenotazioni del componente pagante
                    if (itemcassa.IdComponentePagante.HasValue)
                    {
                        var comp = context.prenotazionicomponenti.Where(x => x.Id == itemcassa.IdComponentePagante);
                        // The projection pulls the payer's name, the reservation number and every
                        // room with its assignment dates in one query; First throws when
                        // IdComponentePagante matches no component.
                        var lquery = comp.Select(Tcomp => new
                        {
                            componente = Tcomp,
                            prenotazione = Tcomp.prenotazionidettaglio.prenotazioni.Progressivo,
                            nome = Tcomp.anagrafica.RagionprineVane,
                            camere = Tcomp.prenotazionicomponentirisorse.Select(Tris => new
                            {
                                prerisorse = Tris.prenotazionirisorse,
                                risorsa = Tris.prenotazionirisorse.risorse.Codice
                            })
                        }).First();
                        stringarisp = "Pagante: " + lquery.nome + Environment.NewLine;
                        stringarisp += "Pren. " + lquery.prenotazione.ToString() + Environment.NewLine;
                        // A room counts when the document date falls inside bridator assignment period;
                        // a missing start or end date is treated as open.
                        var camera = lquery.camere.Where(x => ((!x.prerisorse.DataInizio.HasValue || x.prerisorse.DataInizio <= itemcassa.DataDocumento) && (!x.prerisorse.DataFine.HasValue || x.prerisorse.DataFine >= itemcassa.DataDocumento))).FirstOrDefault();
                        if (camera != null)
                            stringarisp += "Camera " + camera.risorsa;
                    }
                    // Se esistono cerco dei riferimenti su documenti a questo.
                    var tt2 = context.cassadettaglio.Where(Tdett => Tdett.IdCassaDifferita == itemcassa.Id).Select(x => new { dettaglio = x,
                                                                                                                              cassa = x.cassa});
                    // Detail rows whose IdCassaDifferita is this document show where it was paid.
                    // Count and First each run a query, and only the first match's document is
                    // shown as type, number, slash, sezionale and short date.
                    if (tt2 != null && tt2.Count() != 0)
                    {
                        // A newline separates the paid line from the payer block only when that
                        // block produced text.
                        if (!string.IsNullOrEmpty(stringarisp))
                            stringarisp += Environment.NewLine;
                        var cx = tt2.First().cassa;
                        stringarisp += "Pagato: " + cx.TipoDocumento + cx.NumeroDocumento + "/" + cx.Sezionale + " " + cx.DataDocumento.ToShortDateString();
                    }
                }
            }
            return stringarisp;
        }
    }
};
