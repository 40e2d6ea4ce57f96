/*
 * Builds the VAT summary of the current cash document, writes its closing section onto printed
 * bill pages, and opens single detail rows for editing. PreparaDocumento groups row values,
 * free-item values and tourist tax by VAT code into CassaCorrente.ListaIva. It then removes the
 * discount and deposits through DetrazioneIvaAcconto and splits each VAT-inclusive sum into net
 * and tax. ChiudiDocumento reads the list PreparaDocumento builds and fills ContiHotel pages with
 * deposit references, totals, up to four VAT groups, notes and payments. Body rows go through
 * AggiungiRigoDettaglio, which adds the full page to ListaConti and starts a new one when the row
 * count reaches DatiGeneraliHotel.ContoNumeroRighe.
 */
using CassaHotel.DataAccess;
using Controlli;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.OM;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaStampe.DataAccess;
using LibreriaHotel.DataAccess;
using LibreriaModelStampe.Model;
using Main.OggettiComuni;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using LibreriaHotel.Model;
using CassaHotel.Model;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Sums gathered here include VAT: they stay gross through every grouping and deduction
        /// step, and only the last loop splits them into Imponibile and Imposta.
        /// </summary>
        private void PreparaDocumento()
        {

            // Empty means no exemption. Otherwise it holds the customer's exemption code, which
            // replaces the detail rows' codes below.
            string _codiceIva = string.Empty;

            if (CassaCorrente.IdCliente != null)
            {
                var cliente = ListaClifor.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
                // The exemption is offered only when the customer is also the document holder and
                // has an exemption code. The user confirms in a dialog whose default button is
                // Yes.
                if (cliente != null && CassaCorrente.IdAnagraficaIntestatario == cliente.IdAnagrafica && !string.IsNullOrEmpty(cliente.EsenzioneIva))
                {
                    if (MessageBox.Show("Applico esenzione IVA?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        _codiceIva = cliente.EsenzioneIva;
                }
            }

            // The list is rebuilt from empty on each call, so running this again does not add the
            // sums twice.
            CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();

            foreach (var dettaglio in CassaCorrente.ListaDettaglio)
            {
                // A free item carries no charge: bridator value is cleared so it only feeds the
                // separate free-item group below, keyed by swOmaggio.
                if (dettaglio.ImportoOmaggio!=null && dettaglio.ImportoOmaggio != 0)
                {
                    dettaglio.ValoreUnitario = null;
                    dettaglio.Valore = null;
                }
                // Charged rows add their Valore to a non-free group of their VAT code.
                if (dettaglio.Valore != null && dettaglio.Valore != 0)
                {
                    // The exemption code replaces every rate except the tourist tax, which keeps
                    // bridator own code.
                    if (!string.IsNullOrEmpty(_codiceIva) && dettaglio.CodiceIva != StrutturaFiltro.CodiceIvaTassaSoggiorno)
                        dettaglio.CodiceIva = _codiceIva;

                    // The match excludes free groups, so one code can appear twice in ListaIva:
                    // once charged and once free.
                    var iva = CassaCorrente.ListaIva.FirstOrDefault(x=>x.CodiceIva == dettaglio.CodiceIva && x.swOmaggio == false);
                    if (iva == null)
                    {
                        iva = new Cassaiva();
                        iva.CodiceIva = dettaglio.CodiceIva;
                        // Enumerable.First throws InvalidOperationException when the code is
                        // missing from ListaCodiciIva.
                        iva.Codiva = ListaCodiciIva.First(x => x.Codice == dettaglio.CodiceIva);
                        CassaCorrente.ListaIva.Add(iva);
                    }
                    iva.Imponibile += dettaglio.Valore.Value;

                }
                // The free value is the unit amount times Quantita, and also times NumeroOspiti
                // when that is set and nonzero. For example, 15 with quantity 2 and 3 guests adds
                // 90.
                if (dettaglio.ImportoOmaggio != null && dettaglio.ImportoOmaggio != 0)
                {
                    if (!string.IsNullOrEmpty(_codiceIva) && dettaglio.CodiceIva != StrutturaFiltro.CodiceIvaTassaSoggiorno)
                        dettaglio.CodiceIva = _codiceIva;
                    var iva = CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == dettaglio.CodiceIva && x.swOmaggio == true);
                    if (iva == null)
                    {
                        iva = new Cassaiva();
                        iva.CodiceIva = dettaglio.CodiceIva;
                        iva.Codiva = ListaCodiciIva.First(x => x.Codice == dettaglio.CodiceIva);
                        iva.swOmaggio = true;
                        CassaCorrente.ListaIva.Add(iva);
                    }

                    decimal quantita = dettaglio.Quantita.ToDecimal();
                    if (!dettaglio.NumeroOspiti.IsNullOrZero()) quantita = quantita * dettaglio.NumeroOspiti.Value;

                    iva.Imponibile += (dettaglio.ImportoOmaggio.Value * quantita);

                }
            }

            if (!CassaCorrente.TassaSoggiorno.IsNullOrZero())
            {
                // Tourist tax joins any group with bridator code, free or not, since swOmaggio is not
                // part of the match.
                var iva = CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == StrutturaFiltro.CodiceIvaTassaSoggiorno);
                if (iva == null)
                {
                    iva = new Cassaiva();
                    iva.CodiceIva = StrutturaFiltro.CodiceIvaTassaSoggiorno;
                    iva.Codiva = ListaCodiciIva.First(x => x.Codice == StrutturaFiltro.CodiceIvaTassaSoggiorno);
                    CassaCorrente.ListaIva.Add(iva);
                }

                iva.Imponibile += CassaCorrente.TassaSoggiorno.Value;
            }

            // The discount code defaults to "10" and is replaced by the configured hotel services
            // code when present. If the list holds exactly one group with a different code, that
            // group's code wins: a document with only a "22" group takes the discount from "22".
            if (!CassaCorrente.Sconto.IsNullOrZero())
            {
                string ivadetrazione = "10";
                if (!string.IsNullOrEmpty(DatiGeneraliHotel.CodiceIvaServiziAlberghieri)) ivadetrazione = DatiGeneraliHotel.CodiceIvaServiziAlberghieri;
                if (CassaCorrente.ListaIva.Count() == 1 && CassaCorrente.ListaIva.First().CodiceIva != ivadetrazione) ivadetrazione = CassaCorrente.ListaIva.First().CodiceIva;
                
                // The discount is removed as a gross amount, before the net/tax split.
                DetrazioneIvaAcconto(ivadetrazione, CassaCorrente.Sconto.Value);
            }

            // Deposits of type CP and ID are skipped here, as they are in ChiudiDocumento's
            // deposit references.
            foreach (var item in CassaCorrente.ListaAcconti.Where(x=>x.CassaAcconto.TipoDocumento != "CP" && x.CassaAcconto.TipoDocumento != "ID"))
            {
                // Runs when the current document type is not NC.
                if (TipoDocumentoCorrente.Codice != "NC")
                {
                    string ivadetrazione = "10";
                    if (!string.IsNullOrEmpty(DatiGeneraliHotel.CodiceIvaServiziAlberghieri)) ivadetrazione = DatiGeneraliHotel.CodiceIvaServiziAlberghieri;
                    decimal importo = item.Importo;
                    // A deposit without its own VAT rows is taken wholly from the default code.
                    if (item.CassaAcconto.ListaIva.Count() == 0)
                    {
                        DetrazioneIvaAcconto(ivadetrazione, importo);
                    }
                    else if (item.CassaAcconto.TotaleDocumento != Math.Abs(item.Importo))
                    {
                        item.CassaAcconto.ListaIva = provider.ControlloIvaAcconto(item, CassaCorrente.Id);
                        decimal acconto = (item.CassaAcconto.ListaIva.Sum(x => x.Imponibile)).ToDecimal() + (item.CassaAcconto.ListaIva.Sum(x => x.Imposta)).ToDecimal();
                        if (acconto != item.Importo)
                        {
                            DetrazioneIvaAcconto("10", item.Importo);
                        }
                        else
                        {
                            foreach (Cassaiva iva in item.CassaAcconto.ListaIva)
                            {
                                // Each row's gross value is deducted, capped at the applied
                                // amount.
                                importo = iva.Imponibile + iva.Imposta.ToDecimal();
                                if (importo > item.Importo) importo = item.Importo;
                                DetrazioneIvaAcconto(iva.CodiceIva, importo);
                            }
                        }
                    }
                    else
                    {
                        // Full use: each row's gross value is deducted, and the sign follows the
                        // deposit. For example, Importo -100 with a 100 gross row deducts -100,
                        // which adds 100 back to that group.
                        foreach (Cassaiva iva in item.CassaAcconto.ListaIva)
                        {
                            importo = iva.Imponibile + iva.Imposta.ToDecimal();
                            if (importo > Math.Abs(item.Importo)) importo = item.Importo;
                            if (item.Importo < 0) importo = importo * -1;
                            DetrazioneIvaAcconto(iva.CodiceIva, importo);
                        }
                    }
                }
                else if (TipoDocumentoCorrente.Codice == "NC" && item.Importo < 0)
                {
                    string ivadetrazione = "10";
                    if (!string.IsNullOrEmpty(DatiGeneraliHotel.CodiceIvaServiziAlberghieri)) ivadetrazione = DatiGeneraliHotel.CodiceIvaServiziAlberghieri;
                    decimal importoNeg = item.Importo * -1;
                    foreach (Cassaiva iva in item.CassaAcconto.ListaIva)
                    {
                        decimal importo = iva.Imponibile + iva.Imposta.ToDecimal();
                        if (importo > importoNeg) importo = importoNeg;
                        DetrazioneIvaAcconto(iva.CodiceIva, importo);
                    }
                }
            }



            // Splits each gross sum. At a 10 rate the factor is 1.1, so 110 gives 110 / 1.1 × 100
            // = 10000, then 10000 / 100 = 100 net and 10 tax. The net is worked at the cent scale
            // through Arrotonda(0).
            foreach (var item in CassaCorrente.ListaIva)
            {
                item.Imposta = null;
                // Groups with a null or zero rate keep Imposta null, and their Imponibile stays
                // the gross sum.
                if (!item.Codiva.Aliquota.IsNullOrZero())
                {
                    var aliquota = ((decimal)item.Codiva.Aliquota.Value) / 100 + 1;
                    decimal importo1 = ((item.Imponibile / aliquota) * 100).Arrotonda(0) / 100;
                    item.Imposta = (item.Imponibile - importo1);
                    item.Imponibile = importo1;
                }

            }

        }
        /// <summary>
        /// Matches the first group with the code, free or not. A missing group is created with
        /// Codiva from FirstOrDefault, so an unknown code leaves Codiva null. A group created here
        /// starts at zero and ends negative.
        /// </summary>
        internal void DetrazioneIvaAcconto(string iva, decimal valore)
        {
            Cassaiva deduzione = CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == iva);
            if (deduzione == null)
            {
                deduzione = new Cassaiva()
                {
                    CodiceIva = iva,
                    Codiva = ListaCodiciIva.FirstOrDefault(x => x.Codice == iva)
                };
                CassaCorrente.ListaIva.Add(deduzione);
            }
            deduzione.Imponibile -= valore;
        }

        /// <summary>
        /// ultimorigo is the last row used. conto is passed by ref because a page break inside
        /// AggiungiRigoDettaglio replaces it, and the caller must receive the last page.
        /// </summary>
        private void ChiudiDocumento(ref ContiHotel conto, ParametriConto parametri, int ultimorigo)
        {
           
            string descrizione;
            int numerorigo = ultimorigo;
            // Reduces the row to its position within the current page. With 20 rows per page, 45
            // becomes 5. An exact multiple such as 40 stays at 20, so the next row opens a new
            // page.
            while (numerorigo > DatiGeneraliHotel.ContoNumeroRighe)
                numerorigo = numerorigo - DatiGeneraliHotel.ContoNumeroRighe.Value;

            // Deposit references print only when deposits exist and Addebito is not "A". For NC
            // documents, they print only when the first deposit is negative.
            if ( CassaCorrente.ListaAcconti.Count() != 0 && CassaCorrente.Addebito != "A" && (CassaCorrente.TipoDocumento != "NC" || (CassaCorrente.TipoDocumento == "NC" && CassaCorrente.ListaAcconti[0].Importo < 0)))
            {
                // A blank row separates the references from the body.
                AggiungiRigoDettaglio(ref conto, parametri, ref numerorigo, string.Empty, null);
                foreach (var item in CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.TipoDocumento != "CP" && x.CassaAcconto.TipoDocumento != "ID"))
                {
                    // Without a receipt number, the line names a "ricevuta", or a "fattura" for
                    // type FT, with its number. Otherwise it uses the fiscal number. The same text
                    // is kept in Riferimento.
                    if (item.CassaAcconto.NumeroScontrino.IsNullOrZero())
                    {
                        string id = "ricevuta";
                        if (item.CassaAcconto.TipoDocumento == "FT") id = "fattura";
                        descrizione = "Rif.acconto " + id.PadRight(8) + " nr. " + item.CassaAcconto.NumeroDocumento.ToString().PadRight(5) + " del " + item.CassaAcconto.DataDocumento.ToShortDateString() + " €" + item.Importo.ToString("#####0.00").PadLeft(9);
                    }
                    else
                    {
                        descrizione = "Rif.acc.sc." + item.CassaAcconto.NumeroFiscale + " del " + item.CassaAcconto.DataDocumento.ToShortDateString() + " €" + item.Importo.ToString("#####0.00").PadLeft(9);
                    }

                    AggiungiRigoDettaglio(ref conto, parametri, ref numerorigo, descrizione, null);
                    item.Riferimento = descrizione;
                }
            }

            conto.TotaleComplessivo = CassaCorrente.TotaleComplessivo;
            conto.Acconto = CassaCorrente.Acconto;
            conto.Sconto = CassaCorrente.Sconto;
            conto.TotaleDocumento = CassaCorrente.TotaleDocumento;
            conto.CorrispettivoNonPagato = CassaCorrente.CorrispettivoNonPagato;

            conto.TassaSoggiorno = CassaCorrente.TassaSoggiorno;

            conto.CaparraDeposito = CassaCorrente.CaparraDeposito;
            decimal imponibile = 0;
            decimal imposta = 0;
            // x is a 1-based slot number. Property names such as Imponibile1 are built by
            // reflection, so ContiHotel needs slots 1 to 4. The loop stops after the fourth group,
            // so later groups are not printed.
            int x = 0;
            foreach (Cassaiva y in CassaCorrente.ListaIva)
            {
                x++;
                conto.GetType().GetProperty("Imponibile" + x.ToString("0")).SetValue(conto, y.Imponibile);
                conto.GetType().GetProperty("Imposta" + x.ToString("0")).SetValue(conto, y.Imposta);
                // The Aliquota slot gets the VAT code for taxed groups and the exemption article
                // for zero-rate groups.
                if (!y.Codiva.Aliquota.IsNullOrZero())
                    conto.GetType().GetProperty("Aliquota" + x.ToString("0")).SetValue(conto, y.Codiva.Codice);
                else
                    conto.GetType().GetProperty("Aliquota" + x.ToString("0")).SetValue(conto, y.Codiva.ArticoloEsenzione);

                // Free groups are flagged in their slot and left out of the document totals.
                if (y.swOmaggio == true)
                    conto.GetType().GetProperty("swOmaggio" + x.ToString("0")).SetValue(conto, true);
                else
                {
                    imponibile += y.Imponibile;
                    if (y.Imposta != null)
                        imposta += y.Imposta.Value;
                }
                if (x == 4) break;


            }

            // Only nonzero totals are written, so a zero total leaves the property's existing
            // value.
            if (imponibile != 0) conto.TotaleImponibile = imponibile;
            if (imposta != 0) conto.TotaleImposta = imposta;

            if (!string.IsNullOrEmpty(CassaCorrente.Note)) AggiungiNota(conto, CassaCorrente.Note);

            // Addebito "A" adds notes saying the amount was not collected. Customer type 12971 or
            // 12972 appends the matching words shown.
            if (CassaCorrente.Addebito == "A")
            {
                descrizione = "Corrispettivo non riscosso in base ad accordi con";
                Clifor _cliente = ListaClifor.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
                if (_cliente != null)
                {
                    switch (_cliente.htlTipoCliente)
                    {
                        case 12971:
                            descrizione += " l'agenzia";
                            break;
                        case 12972:
                            descrizione += " l'azienda";
                            break;
                    }
                }
                AggiungiNota(conto, descrizione);

                // With license code 751 or 426, the same text is also printed as a body row. The
                // same applies to the name and address below.
                if (Libreria.InfoGlobali.LicenzaUso == "751" || Libreria.InfoGlobali.LicenzaUso == "426")
                {
                    AggiungiRigoDettaglio(ref conto, parametri, ref numerorigo, descrizione, null);
                }

                if (_cliente != null)
                {
                    descrizione = _cliente.RagionprineVane;
                    AggiungiNota(conto, descrizione);

                    if (Libreria.InfoGlobali.LicenzaUso == "751" || Libreria.InfoGlobali.LicenzaUso == "426")
                    {
                        AggiungiRigoDettaglio(ref conto, parametri, ref numerorigo, descrizione, null);
                    }

                    // The address is followed by the legal locality. If the locality is empty, the
                    // municipality is looked up by cadastral code in ListaComuni. If no
                    // municipality is found, the text keeps only the address and its trailing
                    // spaces.
                    descrizione = _cliente.Anagrafica.IndirizzoLegaleCompleto + "   ";
                    if (!string.IsNullOrEmpty(_cliente.Anagrafica.LocalitaLegale)) descrizione+= _cliente.Anagrafica.LocalitaLegale;
                    else
                    {
                        var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == _cliente.Anagrafica.ComuneLegale);
                        if (comune != null) descrizione+= comune.Descrizione;
                    }
                    AggiungiNota(conto, descrizione);
                    if (Libreria.InfoGlobali.LicenzaUso == "751" || Libreria.InfoGlobali.LicenzaUso == "426")
                    {
                        AggiungiRigoDettaglio(ref conto, parametri, ref numerorigo, descrizione, null);
                    }
                }

                // The note slots are copied back, so CassaCorrente also gets the earlier
                // CassaCorrente.Note if it was placed in a slot.
                CassaCorrente.Note1 = conto.Note1;
                CassaCorrente.Note2 = conto.Note2;
                CassaCorrente.Note3 = conto.Note3;
                CassaCorrente.Note4 = conto.Note4;

            }

            if (CassaCorrente.Addebito != "A")
            {
                // Places the payment block at the bottom of the page. With 20 rows, numerorigo 12,
                // two payments and some suspended amounts, 3 rows are needed and 8 are free, so
                // numerorigo becomes 17 and rows 18 to 20 are used. When too few rows are free,
                // numerorigo is set to the maximum, which forces a new page.
                if (DatiGeneraliHotel.swContoStampaIncassi == true)
                {
                    var rigoincassisospesi = CassaCorrente.ListaIncassi.Count();
                    if (CassaCorrente.ListaSospesi.Count() !=0) rigoincassisospesi++;
                    if (DatiGeneraliHotel.ContoNumeroRighe - numerorigo < rigoincassisospesi)
                        numerorigo = DatiGeneraliHotel.ContoNumeroRighe.Value;
                    else
                        numerorigo = DatiGeneraliHotel.ContoNumeroRighe.Value - rigoincassisospesi;

                    descrizione = "Pagamenti:";
                    foreach (Cassaincassi item in CassaCorrente.ListaIncassi)
                    {
                        // Only the first row carries the "Pagamenti:" label. Later rows start
                        // empty and are padded to the same column, and descriptions are cut to 25
                        // characters.
                        descrizione = descrizione.PadRight(11);
                        if (item.TipoIncasso.Descrizione.Length > 25)
                            descrizione += item.TipoIncasso.Descrizione.Substring(0, 25);
                        else
                            descrizione += item.TipoIncasso.Descrizione;

                        descrizione = descrizione.PadRight(37) + "€" + item.Valore.ToString("#####0.00").PadLeft(9);
                        AggiungiRigoDettaglio(ref conto, parametri, ref numerorigo, descrizione, null);
                        descrizione = string.Empty;

                    }

                    if (CassaCorrente.ListaSospesi.Count() != 0)
                    {
                        descrizione = "Sospesi:";
                        // All suspended amounts print as one summed line.
                        decimal sospesi = CassaCorrente.ListaSospesi.Select(s => s.Importo).Sum();
                        descrizione = descrizione.PadRight(11) + " €" + sospesi.ToString("#####0.00").PadLeft(9);
                        AggiungiRigoDettaglio(ref conto, parametri, ref numerorigo, descrizione, null);
                    }
                }
            }
        }




        /// <summary>
        /// Increments before writing, so rigooccupato 0 writes Descrizione01. There is no page-full
        /// check here, unlike AggiungiRigoDettaglio.
        /// </summary>
        private void AggiungiDescrizioneNota(ContiHotel contonote, string nota, ref int rigooccupato)
        {
            rigooccupato++;
            contonote.GetType().GetProperty("Descrizione" + rigooccupato.ToString("00")).SetValue(contonote, nota);
        }


        /// <summary>
        /// rgdet holds the last used row, and the row written is rgdet + 1 with two digits. An
        /// amount goes into the matching ImportoNN only when valore has a value.
        /// </summary>
        private void AggiungiRigoDettaglio(ref ContiHotel conto, ParametriConto parametri, ref int rgdet, string nota, decimal? valore)
        {
   
            // Page full: the finished page is stored, and a fresh page with bridator header replaces
            // conto through the ref parameter. That is why callers must pass conto by ref.
            if (rgdet >= DatiGeneraliHotel.ContoNumeroRighe)
            {
                ListaConti.Add(conto);
                conto = new ContiHotel();
                IntestaDocumento(conto, CassaCorrente, parametri);
                rgdet = 0;
            }
            rgdet++;
            conto.GetType().GetProperty("Descrizione" + rgdet.ToString("00")).SetValue(conto, nota);
            if(valore.HasValue) conto.GetType().GetProperty("Importo" + rgdet.ToString("00")).SetValue(conto, valore);
        }

        /// <summary>
        /// Fills the first of Note1 to Note4 whose value is null. An empty string counts as filled.
        /// When all four slots are used, the note is dropped without notice.
        /// </summary>
        private void AggiungiNota(ContiHotel conto, string nota)
        {
            int y = 0;
            while (y < 4)
            {
                y++;
                if (conto.GetType().GetProperty("Note" + y.ToString("0")).GetValue(conto) == null)
                {
                    conto.GetType().GetProperty("Note" + y.ToString("0")).SetValue(conto, nota);
                    return;
                }
            }
        }

        /// <summary>
        /// The current row is cleared, the free flag is copied from the row, and the row is set
        /// again. Departments are then loaded for its service, and editing is enabled.
        /// </summary>
        internal void ModificaDettaglio(Cassadettaglio dettaglio)
        {
            CassaDettaglioCorrente = null;
            swOmaggio = dettaglio.swOmaggio;
            CassaDettaglioCorrente = dettaglio;
            CaricaRepartiServizio(dettaglio.Servizio);
            swAbilitaDettaglio = true;
        }
        internal void NuovoDettaglio()
        {
            CassaDettaglioCorrente = new Cassadettaglio();
            
            // The order number is the row count plus one: with 3 rows the new row gets 4. The row
            // is not added to ListaDettaglio here.
            CassaDettaglioCorrente.Ordine = (short)CassaCorrente.ListaDettaglio.Count;
            CassaDettaglioCorrente.Ordine++;
            swAbilitaDettaglio = true;
            swOmaggio = false;
        }

    }
}
