/*
 * Builds the cash document (a ContiHotel record) for a table's bill and keeps
 * ParametriGestioneCorrente.CassaCorrente in step with what is printed. Outside preview it first
 * reserves and checks a document number. It then resets the cash totals and lists and merges the
 * orders into detail rows. Cover, service, discounts and advance payments are added next, then VAT
 * is taken out of each VAT-inclusive amount. The first three VAT lines and either the
 * charge-to-client notes or the payment rows are copied onto the record, which is added to
 * ListaConti with its register payments. Outside preview, fiscal sequence numbers are also drawn.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestionePuntiAddebito.Model;
using GestionePuntiAddebito.View;
using GestionePuntiAddebito.View.Dialog;
using Libreria;
using LibreriaZENRELOR.Controlli;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using LibreriaModelStampe.Model.Differenze;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM
    {
        /// <summary>
        /// Procedura che crea il documento di cassa del conto
        /// swAnteprima se è true vuol dire che è una anteprima di stampa
        /// </summary>
        private bool TavoliContoStampaCreaDocumento(bool swanteprima)
        {
            // Quantity printed for the service charge, which is always billed as a single item.
            int quantitadefault = 1;
            bool successo = true;


            // Preview defaults: the heading stays "Anteprima di stampa" and amounts are visible.
            // The ruling (fincatura) is made visible later only in preview.
            ParametriConto pc = new ParametriConto();
            pc.IntestazioneDocumento = "Anteprima di stampa";
            pc.VisibilitaFincatura = Visibility.Collapsed;
            pc.VisibilitaImporti = Visibility.Visible;

            if (!swanteprima)
            {
                // Draws the next CASSA number for this company, activity, year, sezionale and
                // document type. Outside preview this runs before anything else, so a refused
                // number stops the bill before any cash data is touched.
                int numerodocumento = Libreria.Varie.GetNumerazione("CASSA", ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAzienda, ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAttivita, ParametriGestioneCorrente.DataLavoro.Year, (int)ParametriGestioneCorrente.CassaCorrente.Sezionale, ParametriGestioneCorrente.CassaCorrente.TipoDocumento, true);

                // "D" shows a duplicate-number error and stops. "S" says the previous number is
                // missing and asks whether to go on, with No as the default. Any other result lets
                // the number through.
                switch (LibreriaHotelProvider.ControlloNumerazione(ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAzienda, ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAttivita, ParametriGestioneCorrente.DataLavoro.Year, ParametriGestioneCorrente.CassaCorrente.Sezionale, ParametriGestioneCorrente.CassaCorrente.TipoDocumento, numerodocumento, VarieHotel.GetObviTix().swNumerazioneNC))
                {
                    case "D":
                        System.Windows.MessageBox.Show("Errore nella numerazione del documento: " + ParametriGestioneCorrente.CassaCorrente.TipoDocumento + " " + numerodocumento.ToString() + " duplicato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        successo = false;
                        break;
                    case "S":
                        if (System.Windows.MessageBox.Show("Errore nella numerazione del documento: " + ParametriGestioneCorrente.CassaCorrente.TipoDocumento + " " + numerodocumento.ToString() + " manca precedente! Continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No)
                            successo = false;
                        break;
                }
                // On refusal, the drawn number is passed to ScalaNumerazione with the same keys
                // before returning false, so nothing else in the document is built.
                if (!successo)
                {
                    Libreria.Varie.ScalaNumerazione("CASSA", ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAzienda, ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAttivita, ParametriGestioneCorrente.DataLavoro.Year, (int)ParametriGestioneCorrente.CassaCorrente.Sezionale, ParametriGestioneCorrente.CassaCorrente.TipoDocumento, numerodocumento);
                    return successo;
                }
                else
                {
                    // The accepted number is stored on the current cash record, and the heading
                    // below is built from that stored value.
                    ParametriGestioneCorrente.CassaCorrente.NumeroDocumento = numerodocumento;

                    // Only RF, FT and IC get their own heading. Any other type keeps the default
                    // heading text, and " nr. ... del ..." is still appended to it.
                    switch (ParametriGestioneCorrente.CassaCorrente.TipoDocumento)
                    {
                        case "RF": pc.IntestazioneDocumento = "Ricevuta fiscale"; break;
                        case "FT": pc.IntestazioneDocumento = "Fattura"; break;
                        case "IC": pc.IntestazioneDocumento = "Incasso cash"; break;
                    }
                    // FormaNumeroDocumento needs a ref string, but its output is not used here.
                    string dummy = string.Empty;
                    pc.IntestazioneDocumento += " nr. " + VarieHotel.FormaNumeroDocumento(ParametriGestioneCorrente.CassaCorrente.IdStrutturaRicettiva, ParametriGestioneCorrente.CassaCorrente.NumeroDocumento, ParametriGestioneCorrente.CassaCorrente.Sezionale, ref dummy) + " del " + ParametriGestioneCorrente.CassaCorrente.DataDocumento.ToShortDateString();
                }
            }
            else
            {
                // Only the preview shows the ruling. A real document keeps it collapsed.
                pc.VisibilitaFincatura = Visibility.Visible;
            }

            // Addebito "A" means the bill is charged to a client account, so the printed amounts
            // are hidden.
            if (ParametriGestioneCorrente.CassaCorrente.Addebito == "A")
                pc.VisibilitaImporti = Visibility.Collapsed;



            // A new print record is made for each call. TavoliContoStampaCreaDocumentoIntesta
            // fills its header from pc, and its three note lines are joined with spaces into the
            // cash record's Note.
            ContiHotel c = new ContiHotel();

            TavoliContoStampaCreaDocumentoIntesta(c, pc);
            ParametriGestioneCorrente.CassaCorrente.Note = c.Note1 + " " + c.Note2 + " " + c.Note3;



            // The cash totals and the detail and VAT lists are cleared, so calling this again (for
            // example preview, then print) starts fresh instead of adding to the earlier amounts.
            ParametriGestioneCorrente.CassaCorrente.TotaleDocumento = 0;
            ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo = 0;
            ParametriGestioneCorrente.CassaCorrente.NettoAPagare = 0;
            ParametriGestioneCorrente.CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();
            ParametriGestioneCorrente.CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
            // Cover and service charges are rebuilt below only when they apply, so they are
            // cleared here first.
            ParametriGestioneCorrente.AddebitoCoperto = null;
            ParametriGestioneCorrente.AddebitoServizio = null;

            // The detail row counter is reset before any row is written for this document.
            RigoContoDettaglio = 0;


            // Calcolo il totale documento
            c.TotaleComplessivo = 0;

            // Only orders with a non-zero value that are not excluded from production are billed.
            // Each one is merged into a detail row with the same service, department and net unit
            // price. For free dishes (swPiattoLibero) the match always fails, so each free dish
            // gets bridator own row.
            foreach (var record in ListaComandeTutte.Where(z => z.swEscludiProduzione != true && z.Valore != decimal.Zero))
            {
                // Net unit price is value minus discount, with a shown discount added back.
                // Example: Valore 12, Sconto 2, ScontoEvidenziato 2 gives 12, so the row is
                // printed at the full price and the discount is carried separately.
                decimal valoreunitarionettonetto = record.Valore - record.Sconto;
                if (!(record.ScontoEvidenziato.IsNullOrZero()))
                    valoreunitarionettonetto = valoreunitarionettonetto + record.ScontoEvidenziato;

                // Rows are merged on service, department and net unit price. Example: two orders
                // of the same dish at 12, with quantities 1 and 2, become one row with Quantita 3
                // and Valore 36.
                Cassadettaglio rec = ParametriGestioneCorrente.CassaCorrente.ListaDettaglio.FirstOrDefault(z => z.IdServizi == record.IdServizi && z.IdReparto == record.IdReparto && z.ValoreUnitario == valoreunitarionettonetto && record.swPiattoLibero != true);
                if (rec == null)
                {
                    rec = new Cassadettaglio();
                    rec.Descrizione = record.DescrizioneServizio;
                    rec.IdServizi = record.IdServizi;
                    rec.IdReparto = record.IdReparto;
                    rec.ValoreUnitario = valoreunitarionettonetto;
                    rec.CodiceIva = record.CodiceIvaServizio;
                    ParametriGestioneCorrente.CassaCorrente.ListaDettaglio.Add(rec);
                    rec.Quantita = 0;
                    rec.Valore = 0;

                    // The shown discount is copied only when the row is created. Later merged
                    // orders add to the quantity but do not change this value.
                    if (!(record.ScontoEvidenziato.IsNullOrZero()))
                        rec.ScontoEvidenziato = record.ScontoEvidenziato;
                }
                rec.Quantita += record.Quantita;
                rec.Valore += record.Quantita * valoreunitarionettonetto;
                ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo += record.Quantita * valoreunitarionettonetto;
            }

            // Rows are printed only after merging, so each printed line carries the combined
            // quantity and unit price.
            foreach (Cassadettaglio record in ParametriGestioneCorrente.CassaCorrente.ListaDettaglio)
                TavoliContoStampaCreaDocumentoDettaglio(ref c, pc, record.Descrizione, record.Quantita, record.ValoreUnitario, record.CodiceIva);


            // CopertoServizio
            if (!(ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoCoperto.IsNullOrZero()) && !(ParametriGestioneCorrente.CassaCorrente.CopertiImporto.IsNullOrZero()))
            {
                // If the configured cover service is not in ListaServizi, no cover is charged and
                // the total is unchanged.
                ServiziReparti serv = this.ListaServizi.FirstOrDefault(z => z.IdServizio == ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoCoperto);
                if (serv != null)
                {
                    // If the percentage discount is not shown separately, it is taken out of the
                    // unit price. Example: 2.50 at 10% becomes 2.50 - 0.25 = 2.25. If it is shown
                    // separately, the price stays 2.50 and the 0.25 goes to arrotondamento and to
                    // the charge's Sconto.
                    decimal importo = (decimal)ParametriGestioneCorrente.CassaCorrente.CopertiImportoUnitario;
                    if (!(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero()) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == false)
                        importo = importo - System.Math.Round(importo * (decimal)ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale / 100, 2);

                    decimal? arrotondamento = null;
                    if (!(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero()) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == true)
                        arrotondamento = System.Math.Round(importo * (decimal)ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale / 100, 2);

                    // The cover is printed with the number of covers as its quantity and the
                    // possibly reduced unit price. The same values go into the cash detail and the
                    // Addebiti record.
                    TavoliContoStampaCreaDocumentoDettaglio(ref c, pc, serv.DescrizioneServizio, ParametriGestioneCorrente.CassaCorrente.CopertiNumero, importo, serv.CodiceIvaServizio);

                    AggiungiCassaDettaglio(serv.IdServizio, serv.DescrizioneServizio, importo, (int)ParametriGestioneCorrente.CassaCorrente.CopertiNumero, serv.CodiceIvaServizio, arrotondamento);

                    ParametriGestioneCorrente.AddebitoCoperto = new Addebiti();
                    AggiungiAddebitoCopertoServizio(ParametriGestioneCorrente.AddebitoCoperto, serv.IdServizio, (int)ParametriGestioneCorrente.CassaCorrente.CopertiNumero, importo);
                    if (!(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero()) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == true)
                    {
                        ParametriGestioneCorrente.AddebitoCoperto.Sconto = System.Math.Round(importo * (decimal)ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale / 100, 2);
                        ParametriGestioneCorrente.AddebitoCoperto.ScontoEvidenziato = ParametriGestioneCorrente.AddebitoCoperto.Sconto;
                    }

                    // Example: 4 covers at 2.25 add 9.00 to TotaleComplessivo.
                    ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo += importo * (decimal)ParametriGestioneCorrente.CassaCorrente.CopertiNumero;
                }
            }

            // Servizio
            if (!(ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoServizio.IsNullOrZero()) && !(ParametriGestioneCorrente.CassaCorrente.Servizio.IsNullOrZero()))
            {
                // The service charge follows the same discount rules as the cover, but Servizio is
                // a whole amount billed once with quantity 1.
                ServiziReparti serv = this.ListaServizi.FirstOrDefault(z => z.IdServizio == ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoServizio);
                if (serv != null)
                {
                    // Example: Servizio 10.00 with a 10% discount not shown separately is billed
                    // at 9.00. With the discount shown separately it stays 10.00 and Sconto is
                    // 1.00.
                    decimal importo = (decimal)ParametriGestioneCorrente.CassaCorrente.Servizio;
                    if (!(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero()) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == false)
                        importo = importo - System.Math.Round(importo * (decimal)ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale / 100, 2);

                    decimal? arrotondamento = null;
                    if (!(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero()) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == true)
                        arrotondamento = System.Math.Round(importo * (decimal)ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale / 100, 2);

                    TavoliContoStampaCreaDocumentoDettaglio(ref c, pc, serv.DescrizioneServizio, quantitadefault, importo, serv.CodiceIvaServizio);

                    AggiungiCassaDettaglio(serv.IdServizio, serv.DescrizioneServizio, importo, 1, serv.CodiceIvaServizio, arrotondamento);

                    ParametriGestioneCorrente.AddebitoServizio = new Addebiti();
                    AggiungiAddebitoCopertoServizio(ParametriGestioneCorrente.AddebitoServizio, serv.IdServizio, 1, importo);
                    if (!(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero()) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == true)
                    {
                        ParametriGestioneCorrente.AddebitoServizio.Sconto = System.Math.Round(importo * (decimal)ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale / 100, 2);
                        ParametriGestioneCorrente.AddebitoServizio.ScontoEvidenziato = ParametriGestioneCorrente.AddebitoServizio.Sconto;
                    }

                    ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo += importo;
                }
            }


            // Devo decurtare l'importo dello sconto percentuale generico se ha il flag non ripartire
            if (!(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero()) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == true)
                ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo = ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo - ParametriGestioneCorrente.CassaCorrente.Sconto;


            // Calcolo lo scorporo dell'iva
            ParametriGestioneCorrente.CassaCorrente.TotaleDocumento = ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo;
            // NettoAPagare is set here provisionally. It is recomputed after advances and the
            // deposit are applied.
            ParametriGestioneCorrente.CassaCorrente.NettoAPagare = ParametriGestioneCorrente.CassaCorrente.TotaleDocumento;
            // A fixed discount can only be taken from a single VAT line, because there is no rule
            // here for splitting it across rates.
            c.Sconto = ParametriGestioneCorrente.CassaCorrente.Sconto;
            if (!(c.Sconto.IsNullOrZero()))
            {
                if (ParametriGestioneCorrente.CassaCorrente.ListaIva.Count() > 1)
                {
                    // This exit returns false after the number has already been drawn outside
                    // preview. No rollback is made on this path.
                    System.Windows.MessageBox.Show("Attenzione non è possibile applicare uno sconto ad importo." + Environment.NewLine + "Perchè esistono più aliquota iva.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return false;
                }
                else
                {
                    // With no percentage discount, or with the percentage shown separately, the
                    // discount amount is taken off the VAT-inclusive taxable of the only VAT line.
                    // Otherwise the discount is already in the prices, and c.Sconto is cleared so
                    // it is not printed or subtracted again.
                    if (ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero() || ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == true)
                        ParametriGestioneCorrente.CassaCorrente.ListaIva.FirstOrDefault().Imponibile = ParametriGestioneCorrente.CassaCorrente.ListaIva.FirstOrDefault().Imponibile - (decimal)c.Sconto;
                    else
                        c.Sconto = 0;
                }
            }



            // Aggiunta degli acconti come riga di sconto
            Obvitix varie = VarieHotel.GetObviTix();
            if (ParametriGestioneCorrente.CassaCorrente.ListaAcconti.Count() > 0)
            {
                foreach (Cassaacconti record in ParametriGestioneCorrente.CassaCorrente.ListaAcconti)
                {
                    // Only receipt and invoice advances get a printed reference line and reduce
                    // the taxable amount. Other advance types are recorded as detail rows of Tipo
                    // "A" with no description, are not printed, and leave VAT unchanged.
                    if (record.CassaAcconto.TipoDocumento == "RF" || record.CassaAcconto.TipoDocumento == "FT")
                    {
                        string tipodoc = "ricevuta";
                        if (record.CassaAcconto.TipoDocumento == "FT") tipodoc = "fattura";

                        // Fixed-width layout: the type is padded to 8, the number to 5, and the
                        // residue is right-aligned in 9. Example: residue 50 prints as "
                        // 50.00".
                        string descrizione = "Rif.acconto " + tipodoc.PadRight(8) + " nr. " + record.CassaAcconto.NumeroDocumento.ToString().PadRight(5) + " del " + record.CassaAcconto.DataDocumento.ToShortDateString() + " €" + record.Residuo.ToString("#####0.00").PadLeft(9);

                        Cassadettaglio rec = new Cassadettaglio();
                        rec.Tipo = "A";
                        rec.Descrizione = descrizione;
                        rec.Valore = record.Residuo;
                        rec.IdCassaAcconti = record.Id;
                        ParametriGestioneCorrente.CassaCorrente.ListaDettaglio.Add(rec);
                        // The reference line is printed as text only, with no quantity, price or
                        // VAT code.
                        TavoliContoStampaCreaDocumentoDettaglio(ref c, pc, descrizione, null, null, string.Empty);
                        record.Riferimento = descrizione;

                        // The advance is taken from the VAT line whose code matches
                        // CodiceIvaServiziAlberghieri, or "10" when that setting is empty. If no
                        // VAT line has that code, the taxable amount is left as it is.
                        string aliquota = "10";
                        if (!(string.IsNullOrEmpty(varie.CodiceIvaServiziAlberghieri)))
                            aliquota = varie.CodiceIvaServiziAlberghieri;

                        Cassaiva cai = (ParametriGestioneCorrente.CassaCorrente.ListaIva.FirstOrDefault(z => z.CodiceIva == aliquota));
                        if (cai != null)
                            cai.Imponibile -= record.Residuo;

                    }
                    else
                    {
                        Cassadettaglio rec = new Cassadettaglio();
                        rec.Tipo = "A";
                        rec.IdCassaAcconti = record.Id;
                        rec.Valore = record.Residuo;
                        ParametriGestioneCorrente.CassaCorrente.ListaDettaglio.Add(rec);
                    }
                }
            }



            // Amounts so far include VAT, and this loop splits them. Example: rate 10 and
            // Imponibile 110 give a divisor of 1.10 and 110 / 1.10 * 100 = 10000, then 100.00
            // after dividing by 100. Imposta becomes 10.00. A zero rate leaves Imponibile
            // unchanged and Imposta null.
            foreach (Cassaiva record in ParametriGestioneCorrente.CassaCorrente.ListaIva)
            {
                record.Imposta = null;
                if (!(record.Codiva.Aliquota.IsNullOrZero()))
                {
                    decimal aliquota = (decimal)record.Codiva.Aliquota / 100 + 1;
                    decimal imponibile = Libreria.FunzioniNumeriche.Arrotonda((decimal)record.Imponibile / aliquota * 100, 0) / 100;
                    record.Imposta = record.Imponibile - imponibile;
                    record.Imponibile = imponibile;
                }
            }

            // Acconto and CaparraDeposito are copied for printing. Acconto lowers the document
            // total, while the deposit lowers only the amount still to pay.
            c.Acconto = ParametriGestioneCorrente.CassaCorrente.Acconto;
            c.CaparraDeposito = ParametriGestioneCorrente.CassaCorrente.CaparraDeposito;

            if (!(ParametriGestioneCorrente.CassaCorrente.Acconto.IsNullOrZero()))
            {
                ParametriGestioneCorrente.CassaCorrente.TotaleDocumento = ParametriGestioneCorrente.CassaCorrente.TotaleDocumento - ParametriGestioneCorrente.CassaCorrente.Acconto;
            }


            // The fixed discount is subtracted from the total only when there is no percentage
            // discount. With a percentage shown separately it was already taken from
            // TotaleComplessivo.
            if (!(c.Sconto.IsNullOrZero()) && ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero())
                ParametriGestioneCorrente.CassaCorrente.TotaleDocumento = ParametriGestioneCorrente.CassaCorrente.TotaleDocumento - ParametriGestioneCorrente.CassaCorrente.Sconto;

            // Example: TotaleDocumento 100 with Acconto 20 gives 80. A CaparraDeposito of 30 then
            // leaves NettoAPagare at 50.
            ParametriGestioneCorrente.CassaCorrente.NettoAPagare = ParametriGestioneCorrente.CassaCorrente.TotaleDocumento;

            if (!(ParametriGestioneCorrente.CassaCorrente.CaparraDeposito.IsNullOrZero()))
            {
                ParametriGestioneCorrente.CassaCorrente.NettoAPagare = ParametriGestioneCorrente.CassaCorrente.TotaleDocumento - ParametriGestioneCorrente.CassaCorrente.CaparraDeposito;
            }

            c.TotaleComplessivo = ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo;
            c.TotaleDocumento = ParametriGestioneCorrente.CassaCorrente.TotaleDocumento;

            c.CorrispettivoNonPagato = ParametriGestioneCorrente.CassaCorrente.CorrispettivoNonPagato;

            decimal totaleimponibile = 0;
            decimal totaleimposta = 0;
            int contaiva = 0;

            // Only three VAT slots exist on the print record (Imponibile1 to Imponibile3 and so
            // on), so the loop stops after the third. The totals below count only those lines.
            // contaiva ends as the number of slots used.
            foreach (Cassaiva record in ParametriGestioneCorrente.CassaCorrente.ListaIva)
            {
                contaiva += 1;
                totaleimponibile += (decimal)record.Imponibile;
                if (record.Imposta != null)
                    totaleimposta += (decimal)record.Imposta;

                c.GetType().GetProperty("Imponibile" + contaiva.ToString("0")).SetValue(c, record.Imponibile, null);
                c.GetType().GetProperty("Imposta" + contaiva.ToString("0")).SetValue(c, record.Imposta, null);
                // A taxed line shows its VAT code in the Aliquota slot. A zero-rate line shows its
                // exemption article instead.
                if (!(record.Codiva.Aliquota.IsNullOrZero()))
                    c.GetType().GetProperty("Aliquota" + contaiva.ToString("0")).SetValue(c, record.Codiva.Codice, null);
                else
                    c.GetType().GetProperty("Aliquota" + contaiva.ToString("0")).SetValue(c, record.Codiva.ArticoloEsenzione, null);
                if (contaiva == 3) break;
            }

            // Totals are set only when they are non-zero. Otherwise the print record keeps
            // whatever value it already has.
            if (totaleimponibile != decimal.Zero)
                c.TotaleImponibile = totaleimponibile;
            if (totaleimposta != decimal.Zero)
                c.TotaleImposta = totaleimposta;



            // VerificaSospesi is called only when a client is set on the cash record.
            if (!(ParametriGestioneCorrente.CassaCorrente.IdCliente.IsNullOrZero()))
                VerificaSospesi();


            // Addebito riempo estremi documento
            if (ParametriGestioneCorrente.CassaCorrente.Addebito == "A")
            {
                // Se il cliente non è stato selezionato avvisiamo e interrompiamo
                if (ParametriGestioneCorrente.CassaCorrente.IdCliente.IsNullOrZero())
                {
                    // A charge to an account has to name the company it is charged to. This return
                    // false also comes after the number has been drawn.
                    System.Windows.MessageBox.Show("Attenzione bisogna selezionare l'azienda a cui intestare il sospeso.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return false;
                }

                ParametriGestioneCorrente.CassaCorrente.ListaSospesi = new ObservableCollection<Partite>();

                // All'addebito aggiungiamo un solo incasso in contanti con l'importo al netto a pagare
                ParametriGestioneCorrente.CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
                // A charged bill gets exactly one payment, made with the first payment type marked
                // as cash, for the full NettoAPagare. If no such type exists, the payment list
                // stays empty.
                Tipiincassi tipoincasso = ListaTipiIncassi.FirstOrDefault(z => z.swContanti == true);
                if (tipoincasso != null)
                {
                    Cassaincassi inc = new Cassaincassi();
                    inc.IdTipoIncasso = tipoincasso.Id;
                    inc.Descrizione = tipoincasso.Descrizione;
                    inc.Valore = (decimal)ParametriGestioneCorrente.CassaCorrente.NettoAPagare;
                    ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Add(inc);
                }


                // The three note lines name the client the amount is charged to. Note3 holds the
                // legal address, then the locality. If the locality is empty, it uses the name of
                // the comune whose CodiceCatastale matches ComuneLegale, if one is found.
                c.Note1 = "Corrispettivo non riscosso in base ad accordi con";
                c.Note2 = ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.RagionprineVane;

                c.Note3 = ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.IndirizzoLegale + "   ";
                if (!string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.LocalitaLegale))
                    c.Note3 += ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.LocalitaLegale;
                else
                {
                    Comuni datoletto1 = RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Anagrafica.ComuneLegale);
                    if (datoletto1 != null)
                        c.Note3 += datoletto1.Descrizione;
                }
                // The notes are copied back so the cash record matches what is printed.
                ParametriGestioneCorrente.CassaCorrente.Note1 = c.Note1;
                ParametriGestioneCorrente.CassaCorrente.Note2 = c.Note2;
                ParametriGestioneCorrente.CassaCorrente.Note3 = c.Note3;

            }
            else
            {
                if (LibreriaHotel.VarieHotel.GetObviTix().swContoStampaIncassi == true)
                {
                    // Payments are printed in the Descrizione rows at the bottom of the bill, plus
                    // one row when there are open sospesi. Example: ContoNumeroRighe 20, contaiva
                    // 2, 3 payments and sospesi gives 4 rows starting at row 16 (16 to 18
                    // payments, 19 sospesi). If 20 - 2 were less than 4, printing would start at
                    // row 20.
                    int numeroelementi = ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Count();
                    if (ParametriGestioneCorrente.CassaCorrente.ListaSospesi != null && ParametriGestioneCorrente.CassaCorrente.ListaSospesi.Count() != 0)
                        numeroelementi++;

                    if (ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroRighe - contaiva < numeroelementi)
                        contaiva = ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroRighe.Value;
                    else
                        contaiva = ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroRighe.Value - numeroelementi;

                    string testo = "Pagamenti:";

                    foreach (Cassaincassi record in ParametriGestioneCorrente.CassaCorrente.ListaIncassi)
                    {
                        // Only the first payment row starts with "Pagamenti:". Later rows start
                        // with 11 blanks, because testo is emptied after each row. The description
                        // is cut to 25 characters and the amount is right-aligned after column 37.
                        testo = testo.PadRight(11);
                        if (record.Descrizione.Length > 25)
                            testo += record.Descrizione.Substring(0, 25);
                        else
                            testo += record.Descrizione;
                        testo = testo.PadRight(37) + "€" + record.Valore.ToString("#####0.00").PadLeft(9);
                        c.GetType().GetProperty("Descrizione" + contaiva.ToString("0")).SetValue(c, testo, null);
                        contaiva += 1;
                        testo = string.Empty;
                    }

                    if (ParametriGestioneCorrente.CassaCorrente.ListaSospesi != null && ParametriGestioneCorrente.CassaCorrente.ListaSospesi.Count() != 0)
                    {
                        testo = "Sospesi:";
                        // The sospesi row shows the sum of all their Importo values.
                        decimal totale = ParametriGestioneCorrente.CassaCorrente.ListaSospesi.Select(s => s.Importo).Sum();
                        testo = testo.PadRight(11) + " €" + totale.ToString("#####0.00").PadLeft(9);
                        c.GetType().GetProperty("Descrizione" + contaiva.ToString("0")).SetValue(c, testo, null);
                    }
                }
            }


            // c is added to ListaConti before bridator payment list is filled. The payments are still
            // attached because the same object is filled afterwards.
            ListaConti.Add(c);

            // Each cash payment is stored with its full payment type. The register gets a matching
            // entry with the type's register payment code and the same amount.
            c.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();

            foreach (Cassaincassi record in ParametriGestioneCorrente.CassaCorrente.ListaIncassi)
            {
                // Every payment must have a matching payment type, otherwise First throws. The
                // register payment type is 1 unless the type sets bridator own value.
                Tipiincassi tipoi = ListaTipiIncassi.First(z => z.Id == record.IdTipoIncasso);
                int tipopagamentoregistratore = 1;
                if (!(tipoi.PagamentoRegistratoreCassa.IsNullOrZero()))
                    tipopagamentoregistratore = (int)tipoi.PagamentoRegistratoreCassa;
                record.TipoIncasso = tipoi;
                c.ListaIncassi.Add(new LibreriaModelStampe.Model.RegistratoreCassaIncasso() { TipoIncasso = tipopagamentoregistratore, ImportoIncasso = record.Valore });
            }





            if (!swanteprima)
            {
                // The first fiscal sequence number is stored on the cash record.
                ParametriGestioneCorrente.CassaCorrente.NumeroFiscale = Libreria.Varie.GetSezionale("SEZIONALI", ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAzienda, ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAttivita, 0, (int)ParametriGestioneCorrente.CassaCorrente.Sezionale, "", true);
                if (ListaConti.Count() > 1)
                {
                    // Se il conto è stato diviso si devono compilare un numero di sezionali pari al numero di conti 
                    for (int conto = 1; conto < ListaConti.Count(); conto++)
                        Libreria.Varie.GetSezionale("SEZIONALI", ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAzienda, ParametriGestioneCorrente.StrutturaRicettivaCorrente.CodiceAttivita, 0, (int)ParametriGestioneCorrente.CassaCorrente.Sezionale, "", true);
                }

            }

            // The receipt lottery code is copied only when one has been entered.
            if (!string.IsNullOrEmpty(LotteriaScontriniCodice))
                ParametriGestioneCorrente.CassaCorrente.CodiceLotteria = LotteriaScontriniCodice;
            // Failed paths return false earlier, so the method gets here only with successo still
            // true.
            return successo;
        }
    }
}
