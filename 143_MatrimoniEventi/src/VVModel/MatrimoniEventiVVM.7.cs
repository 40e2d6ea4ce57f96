/*
 * Builds and prints the cash document (receipt, invoice or commercial document) that closes a
 * wedding or event, from CassaCorrente and the event's acconti. StampaDocumento is the entry
 * point: it checks the sezionale, calls CreaDettaglioDocumento, then sends ListaConti to a print
 * routine chosen by document type and sezionale. CreaDettaglioDocumento takes the document number,
 * turns every acconto into a detail row, calls PreparaDocumento to fill payments and VAT totals,
 * and splits the rows into pages through IntestaDocumento. All methods share CassaCorrente,
 * EventoCorrente, StrutturaCorrente and ListaConti, so ListaConti must be reset before
 * CreaDettaglioDocumento runs.
 */
using GestioneAnagrafica.DataAccess;
using Libreria;
using LibreriaHotel;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using MatrimoniEventi.DataAccess;
using MatrimoniEventi.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;

namespace MatrimoniEventi.VVModel
{
    public partial class MatrimoniEventiVVM : ZENRELORModel
    {
        /// <summary>
        /// Loads the holder and contact records for CassaCorrente and, for an unsaved document,
        /// builds its payment list and its VAT summary grouped by VAT code.
        /// </summary>
        private void PreparaDocumento()
        {
            // Holder and contact are loaded from their stored ids; when an id is null the object
            // already on CassaCorrente is kept.
            if (CassaCorrente.IdAnagraficaIntestatario != null)
                CassaCorrente.Intestatario = GestioneAnagraficaProvider.GetAnagrafica((int)CassaCorrente.IdAnagraficaIntestatario);
            // TotaleDocumento is forced to 0 here because the payment value below casts it to
            // decimal.
            if (CassaCorrente.TotaleDocumento is null)
                CassaCorrente.TotaleDocumento = 0;
            if (CassaCorrente.IdAnagraficaReferente != null)
                CassaCorrente.Referente = GestioneAnagraficaProvider.GetAnagrafica((int)CassaCorrente.IdAnagraficaReferente);

            // Payment and VAT lists are rebuilt only for a document not yet saved (Id 0). A saved
            // document keeps bridator stored lists.
            if (CassaCorrente.Id == 0)
            {
                CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
                CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();

                if (IdIncassoContoCorrente!=null)
                {
                    Tipiincassi incasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == IdIncassoContoCorrente);
                    if (incasso != null)
                    {
                        // The single payment row takes the total minus every deposit of type CP.
                        // For example, a total of 1000 with CP deposits of 150 and 50 gives a
                        // payment of 800. When IdIncassoContoCorrente matches no type in
                        // ListaTipiIncasso, no payment row is added.
                        CassaCorrente.ListaIncassi.Add(new Cassaincassi() { IdTipoIncasso=(int)incasso.Id, Valore = (decimal)CassaCorrente.TotaleDocumento - EventoCorrente.Acconti.Where(x => x.TipoDocumento == "CP").Sum(x => x.Importo), TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == incasso.Id) });
                    }
                }

                // Only detail rows with a value feed the VAT summary. Rows sharing a VAT code are
                // merged into one Cassaiva entry, which is created the first time its code is met.
                foreach (Cassadettaglio dettaglio in CassaCorrente.ListaDettaglio.Where(x => x.Valore.HasValue))
                {
                    string codiceiva = dettaglio.CodiceIva;
                    Cassaiva iva = CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == codiceiva);
                    if (iva is null)
                    {
                        iva = new Cassaiva();
                        iva.CodiceIva = codiceiva;
                        CassaCorrente.ListaIva.Add(iva);
                    }
                    // The tax for this row is worked out from its value and VAT code and added to
                    // the running tax of that code.
                    iva.Imposta = FunzioniNumeriche.AggiungiValore(iva.Imposta, Varie.CalcoloImposta((decimal)dettaglio.Valore, codiceiva, true));
                    if (dettaglio.Valore != null)
                    {
                        iva.Imponibile += (decimal)dettaglio.Valore;
                        iva.Imponibile = (decimal)FunzioniNumeriche.SottraiValore(iva.Imponibile, iva.Imposta);
                    }
                }
                // Deposits of type CP are left out here; they were already taken off the payment
                // above. Every other deposit reads the VAT data of its own cash document through
                // provider.GetDatiIva and is matched to the summary entry with the same code.
                foreach (MatrimoniAcconti acconto in EventoCorrente.Acconti.Where(x => x.TipoDocumento != "CP"))
                {
                    provider.GetDatiIva(acconto.IdCassa, out decimal imponibile, out decimal? imposta, out string codiceiva);
                    Cassaiva iva = CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == codiceiva);
                    if (iva is null)
                    {
                        iva = new Cassaiva();
                        iva.CodiceIva = codiceiva;
                        CassaCorrente.ListaIva.Add(iva);
                    }
                    // An acconto reduces the VAT still due. A credit note (NC) had reversed VAT,
                    // so bridator amounts are added back.
                    if (acconto.TipoDocumento != "NC")
                    {
                        iva.Imponibile -= imponibile;
                        iva.Imposta = FunzioniNumeriche.SottraiValore(iva.Imposta, imposta.GetValueOrDefault());
                    }
                    else
                    {
                        iva.Imponibile += imponibile;
                        iva.Imposta = FunzioniNumeriche.AggiungiValore(iva.Imposta, imposta.GetValueOrDefault());
                    }
                }
            }
        }
        /// <summary>
        /// Copies the header data of a Cassa onto one printable page (ContiHotel). It is called
        /// once for each page, so every page carries the same header.
        /// </summary>
        private void IntestaDocumento(ContiHotel conto, Cassa cassa, ParametriConto parametri)
        {
            // parametri may be null, and then title and visibility flags stay unset on the page.
            if (parametri != null)
            {
                conto.IntestazioneDocumento = parametri.IntestazioneDocumento;
                conto.VisibilitaFincatura = parametri.VisibilitaFincatura;
                conto.VisibilitaImporti = parametri.VisibilitaImporti;
            }
            if (cassa.Intestatario != null)
            {
                // The holder is read again by its Id so the page shows the stored name and
                // address. Its Id is then written back to IdAnagraficaIntestatario, which keeps
                // the two in line.
                cassa.Intestatario = GestioneAnagraficaProvider.GetAnagrafica(cassa.Intestatario.Id);
                conto.Intestazione1 = cassa.Intestatario.RagionprineVane;
                conto.Intestazione2 = cassa.Intestatario.IndirizzoLegaleCompleto;
                conto.Intestazione3 = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(cassa.Intestatario.CapLegale, cassa.Intestatario.ComuneLegale, cassa.Intestatario.LocalitaLegale);
                // Tax code and VAT number are printed only when present, each with its label in
                // front.
                if (!String.IsNullOrEmpty(cassa.Intestatario.CodiceFiscale))
                    conto.CodiceFiscale = "C.F. " + cassa.Intestatario.CodiceFiscale;
                if (!String.IsNullOrEmpty(cassa.Intestatario.PartitaIva))
                    conto.PartitaIVA = "P.IVA " + cassa.Intestatario.PartitaIva;
                cassa.IdAnagraficaIntestatario = cassa.Intestatario.Id;
            }
            if (cassa.Referente != null)
            {
                conto.Intestazione4 = cassa.Referente.RagionprineVane;
                cassa.IdAnagraficaReferente = cassa.Referente.Id;
            }
            conto.DataArrivo = cassa.DataArrivo;
            conto.DataPartenza = cassa.DataPartenza;
            conto.NumeroOspiti = cassa.NumeroOspiti;
            conto.NumeroGratuita = cassa.NumeroGratuita;
            conto.Sezionale = (int)cassa.Sezionale;
            conto.Camera = cassa.Camera;
            conto.TipoCalcolo = cassa.TipoCalcolo;
            conto.TipoDocumento = cassa.TipoDocumento;
            conto.DataDocumento = cassa.DataDocumento;
            conto.NumeroDocumento = cassa.NumeroDocumento;
            string suffisso = string.Empty;
            // FormaNumeroDocumento returns its suffix through the ref argument; only that suffix
            // is kept here, not the returned text.
            VarieHotel.FormaNumeroDocumento(StrutturaCorrente.Id, cassa.NumeroDocumento, cassa.Sezionale, ref suffisso);
            conto.Suffisso = suffisso;
        }
        /// <summary>
        /// Builds the printable pages in ListaConti for CassaCorrente and returns false when
        /// numbering or a user answer stops the run. In preview mode no number is taken and no
        /// deposit rows are added.
        /// </summary>
        private bool CreaDettaglioDocumento(bool anteprima)
        {
            // differito is the amount above which a receipt that is not deferred must have a tax
            // code or VAT number. quantita is the quantity given to credit-note rows.
            int quantita = 1, differito = 3600;
            bool swOk = true;
            ParametriConto Intestazione = new ParametriConto();
            Intestazione.IntestazioneDocumento = "Anteprima ";
            // The preview title covers only RF and FT; any other type keeps the bare "Anteprima "
            // prefix.
            switch (CassaCorrente.TipoDocumento)
            {
                case "RF":
                    Intestazione.IntestazioneDocumento += "ricevuta fiscale";
                    break;
                case "FT":
                    Intestazione.IntestazioneDocumento += "fattura";
                    break;
            }
            Intestazione.VisibilitaFincatura = System.Windows.Visibility.Hidden;
            Intestazione.VisibilitaImporti = System.Windows.Visibility.Visible;
            if (!anteprima)
            {
                StrutturaCorrente = StruttureRicettive.FirstOrDefault(x => x.Id == this.EventoCorrente.IdStruttura);
                int numero;
                numero = Varie.GetNumerazione("CASSA", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DateTime.Now.Year, (int)CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, true);
                // The next number is checked against those already issued. "D" means the number is
                // already used, and the run stops. "S" means the previous number is missing, and
                // the user decides whether to go on. Any other answer goes ahead.
                switch (provider.ControlloNumerazione(StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DateTime.Now.Year, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, numero))
                {
                    case "D":
                        System.Windows.MessageBox.Show("Errore nella numerazione del documento: " + CassaCorrente.TipoDocumento + " " + numero + " duplicato", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                        swOk = false;
                        break;
                    case "S":
                        if (System.Windows.MessageBox.Show("Errore nella numerazione del documento: " + CassaCorrente.TipoDocumento + " " + numero + " manca precedente! Continuo?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Error, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) swOk = false;
                        break;
                }
                if (!swOk)
                {
                    // When the run stops, the number just taken is passed to ScalaNumerazione
                    // before returning.
                    Varie.ScalaNumerazione("CASSA", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DateTime.Now.Year, (int)CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, numero);
                    return swOk;
                }
                else
                {
                    CassaCorrente.NumeroDocumento = numero;
                    switch (CassaCorrente.TipoDocumento)
                    {
                        case "RF":
                            Intestazione.IntestazioneDocumento = "Ricevuta fiscale";
                            break;
                        case "FT":
                            Intestazione.IntestazioneDocumento = "Fattura";
                            break;
                    }
                    CassaCorrente.DataDocumento = DateTime.Now;

                    if (DateTime.Now.Date > CassaCorrente.DataDocumento && !InfoGlobali.ModalitaDebug)
                    {
                        if (MessageBox.Show("Adeguo la data del documento al " + DateTime.Now.Date.ToShortDateString() + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        {
                            CassaCorrente.DataDocumento = DateTime.Now.Date;
                        }
                    }

                    string suffisso = string.Empty;
                    // The final title joins the type, the number built by FormaNumeroDocumento
                    // with its sezionale, and the short date, for example "Fattura nr. … del"
                    // followed by the date.
                    Intestazione.IntestazioneDocumento = Intestazione.IntestazioneDocumento + " nr. " + LibreriaHotel.VarieHotel.FormaNumeroDocumento(StrutturaCorrente.Id, CassaCorrente.NumeroDocumento, CassaCorrente.Sezionale, ref suffisso) + " del " + CassaCorrente.DataDocumento.ToShortDateString();
                    // Each deposit becomes a text row, labelled CAPARRA for CP, NOTA CREDITO for
                    // NC and ACCONTO for any other type, followed by number, date and amount with
                    // two decimals.
                    foreach (MatrimoniEventi.Model.MatrimoniAcconti acconto in EventoCorrente.Acconti)
                    {
                        StringBuilder dichiarazioneiva;
                        switch (acconto.TipoDocumento)
                        {
                            case "CP":
                                dichiarazioneiva = new StringBuilder("CAPARRA N.");
                                break;
                            case "NC":
                                dichiarazioneiva = new StringBuilder("NOTA CREDITO N.");
                                break;
                            default:
                                dichiarazioneiva = new StringBuilder("ACCONTO N.");
                                break;
                        }
                        dichiarazioneiva.Append(acconto.NumeroDocumento + " del " + acconto.DataDocumento.ToString("dd/MM/yyyy") + " : " + acconto.Importo.ToString("#####0.00"));
                        Cassadettaglio storno = new Cassadettaglio();
                        storno.Descrizione = dichiarazioneiva.ToString();
                        // Rows for ordinary deposits are linked to the deposit by IdCassaAcconti
                        // and marked Tipo "A". Credit-note rows carry the amount as unit value
                        // with quantity 1.
                        if (acconto.TipoDocumento != "NC")
                        {
                            storno.IdCassaAcconti = acconto.Id;
                            storno.Tipo = "A";
                        }
                        else
                        {
                            storno.ValoreUnitario = acconto.Importo;
                            storno.Quantita = (decimal)quantita;
                        }
                        storno.ImportoAcconto = acconto.Importo;
                        CassaCorrente.ListaDettaglio.Add(storno);
                        // Every deposit except a credit note is also recorded as fully used
                        // (Utilizzato equal to Importo). Its source document and that document's
                        // VAT data are attached for saving with the new document.
                        if (acconto.TipoDocumento != "NC")
                        {
                            Cassaacconti accontoutilizzato = new Cassaacconti();
                            accontoutilizzato.Importo = acconto.Importo;
                            accontoutilizzato.Utilizzato = acconto.Importo;
                            accontoutilizzato.CassaAcconto = new Cassa();
                            accontoutilizzato.CassaAcconto.TipoDocumento = acconto.TipoDocumento;
                            accontoutilizzato.CassaAcconto.NumeroDocumento = acconto.NumeroDocumento;
                            accontoutilizzato.CassaAcconto.DataDocumento = acconto.DataDocumento;
                            accontoutilizzato.CassaAcconto.Acconto = acconto.Importo;
                            accontoutilizzato.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();
                            
                            provider.GetDatiIva(acconto.IdCassa, out decimal imponibile, out decimal? imposta, out string codiceiva);
                            accontoutilizzato.CassaAcconto.ListaIva.Add(new Cassaiva() { CodiceIva = codiceiva, Imponibile = imponibile, Imposta = imposta });

                            CassaCorrente.ListaAcconti.Add(accontoutilizzato);
                        }
                    }
                }
            }
            else
            {
                // A preview shows the page ruling, which the final document hides.
                Intestazione.VisibilitaFincatura = System.Windows.Visibility.Visible;
            }
            // Addebito "A" hides amounts on the pages, whether the run is a preview or not.
            if (CassaCorrente.Addebito == "A")
                Intestazione.VisibilitaImporti = System.Windows.Visibility.Hidden;

            ContiHotel conto = new ContiHotel();
            // PreparaDocumento runs after the deposit rows are added and before the first header,
            // because the header reads the holder and contact it loads.
            PreparaDocumento();
            IntestaDocumento(conto, CassaCorrente, Intestazione);
            int righe = 0;
            foreach (Cassadettaglio dettaglio in CassaCorrente.ListaDettaglio)
            {
                // A new page starts once the current one holds ContoNumeroRighe rows. Each page is
                // headed again, and bridator row counter restarts at 1.
                if (righe == DatiGeneraliHotel.ContoNumeroRighe)
                {
                    // The full page is stored, and a new page with the same header takes the
                    // following rows. With ContoNumeroRighe of 20, 45 rows give pages of 20, 20
                    // and 5.
                    ListaConti.Add(conto);
                    conto = new ContiHotel();
                    IntestaDocumento(conto, CassaCorrente, Intestazione);
                    righe = 0;
                }
                righe++;

                string dettagliomov = string.Empty;
                dettagliomov = dettaglio.Descrizione;
                // Row n is written to the properties named with n in two digits, so row 7 fills
                // Descrizione07, Importo07 and Quantita07. The page type therefore needs one such
                // property set for each row up to ContoNumeroRighe.
                conto.GetType().GetProperty("Descrizione" + righe.ToString("00")).SetValue(conto, dettagliomov, null);
                conto.GetType().GetProperty("Importo" + righe.ToString("00")).SetValue(conto, dettaglio.Valore, null);
                conto.GetType().GetProperty("Quantita" + righe.ToString("00")).SetValue(conto, dettaglio.Quantita, null);
            }

            // The last page is closed by ChiudiDocumento and added after the loop, so ListaConti
            // always ends with at least one page.
            ChiudiDocumento(ref conto, Intestazione);

            ListaConti.Add(conto);
            if (!anteprima)
                if (((CassaCorrente.TipoDocumento == "FT") || ((CassaCorrente.TipoDocumento == "RF") && (!CassaCorrente.swDifferito.GetValueOrDefault()) && (CassaCorrente.TotaleDocumento > differito))))
                {
                    if (String.IsNullOrEmpty(CassaCorrente.Intestatario.CodiceFiscale) && String.IsNullOrEmpty(CassaCorrente.Intestatario.PartitaIva))
                    {
                        if (System.Windows.MessageBox.Show("Mancano codice fiscale e/o partita IVA! Continuo?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Error, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                        {
                            Varie.ScalaNumerazione("CASSA", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DateTime.Now.Year, (int)CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, CassaCorrente.NumeroDocumento);
                            CassaCorrente.NumeroDocumento = 0;
                            return false;
                        }
                    }
                }

            if (!anteprima)
            {
                // The fiscal number comes from the sezionale counter. It is then called once more
                // for each page after the first, so a three-page document makes two more calls.
                CassaCorrente.NumeroFiscale = Varie.GetSezionale("SEZIONALI", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, 0, (int)CassaCorrente.Sezionale, "", true);
                if (ListaConti.Count() > 1)
                {
                    for (int index = 1; index < ListaConti.Count(); index++)
                    {
                        Varie.GetSezionale("SEZIONALI", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, 0, (int)CassaCorrente.Sezionale, "", true);
                    }
                }
            }
            return swOk;
        }
        /// <summary>
        /// Prints CassaCorrente: checks sezionale and number, builds the pages, chooses the print
        /// routine, then saves and offers a new document. swanteprima gives a preview with no
        /// number, no save and no follow-up.
        /// </summary>
        internal void StampaDocumento(bool swstampafinestra, bool swanteprima)
        {
            int quantita = 1;
            // A PR document always uses sezionale 9, which later sends an RF document to the "DC"
            // routine.
            if (CassaCorrente.TipoDocumento == "PR")
                CassaCorrente.Sezionale = 9;
            StrutturaCorrente = StruttureRicettive.FirstOrDefault(x => x.Id == this.EventoCorrente.IdStruttura);
            if (InfoGlobali.IdStrutturaRicettivaCorrente == null)
                InfoGlobali.IdStrutturaRicettivaCorrente = StrutturaCorrente.Id;

            // A maximum sezionale of null or zero means there is no limit.
            if ((!FunzioniNumeriche.IsNullOrZero(DatiGeneraliHotel.ContoSezionaleMax)) && (CassaCorrente.Sezionale > DatiGeneraliHotel.ContoSezionaleMax))
            {
                MessageBox.Show("ATTENZIONE! Sezionale non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A document that already has a number is not printed again.
            if (CassaCorrente.NumeroDocumento != 0)
                return;

            ListaConti = new ObservableCollection<ContiHotel>();
            if (!CreaDettaglioDocumento(swanteprima))
                return;
            // The content check runs only on a final, non-deferred document. A failed check lets
            // the user stop or go on.
            if (!CassaCorrente.swDifferito.GetValueOrDefault())
                if (!swanteprima)
                    if (!ControlloDocumento())
                    {
                        if (MessageBox.Show("Proseguo con la stampa del documento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                            return;
                    }
            // Every type except RF prints with "RF". For RF the routine comes from the structure
            // setting. When that setting is empty, it is "RF" for documents dated before 2020 and
            // "SC" from 2020 on.
            string funzionedaeseguire = "RF";
            if (CassaCorrente.TipoDocumento == "RF")
            {
                if (CassaCorrente.Sezionale == 9)
                    funzionedaeseguire = "DC";
                else
                {
                    funzionedaeseguire = StrutturaFiltro.TipoStampaCorrispettivi;
                    if (string.IsNullOrEmpty(funzionedaeseguire))
                    {
                        if (CassaCorrente.DataDocumento.Year < 2020)
                            funzionedaeseguire = "RF";
                        else
                            funzionedaeseguire = "SC";
                    }
                }
            }
            RispostaRT rt = null;
            if ((funzionedaeseguire == "SC") || (funzionedaeseguire == "CS"))
            {
                CassaCorrente.swPdf = swPdf;
                // The SC and CS routines print through the RT device by a named custom method. Any
                // non-empty Risposta means failure, so the document is aborted and nothing else is
                // saved.
                ControlloPersonalizzazioni.RichiamoMetodo(this, (dynamic)CassaCorrente, "Hotel.ContoHotel", "StampaScontrinoRT", out rt);
                if (!string.IsNullOrEmpty(rt.Risposta))
                {
                    AbortisciConto();
                    return;
                }
                // After the device replies, its data are read in and the first page is retitled as
                // a commercial document. A current deposit, if any, fills the first row.
                AcquisisciDatiScontrino(rt);
                ListaConti[0].IntestazioneDocumento = "Documento commerciale nr." + CassaCorrente.NumeroFiscale + "del " + cassacorrente.DataDocumento.ToString("dd/MM/yyyy");
                if (AccontoCorrente != null)
                {
                    ListaConti[0].Descrizione01 = AccontoCorrente.TestoDocumento;
                    ListaConti[0].Quantita01 = quantita;
                    ListaConti[0].Importo01 = AccontoCorrente.Importo;
                }
                // An internal copy of the commercial document is printed only when
                // swContoCopiaInterna is set to true.
                if (DatiGeneraliHotel.swContoCopiaInterna.HasValue && DatiGeneraliHotel.swContoCopiaInterna.GetValueOrDefault())
                    ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
            }
            else
                ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoHotel", "StampaDocumento");
 
            if (!swanteprima)
            {
                // rt is passed to AggiornaCassa on both routes; it stays null when the plain
                // StampaDocumento routine was used. Deposits are then reloaded so the totals
                // include the document just saved.
                AggiornaCassa(rt);
                EventoCorrente.Acconti = provider.GetConti(EventoCorrente.Id);
                MessageBoxResult Risposta = MessageBox.Show("Vuoi emettere un nuovo documento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (Risposta == MessageBoxResult.Yes)
                {
                    CassaCorrente = new Cassa();
                    EventoCorrente.Acconti = provider.GetConti(EventoCorrente.Id);
                    // Before a new document, the user is warned when nothing is left to pay but
                    // deposits plus discount, rounded to two decimals, differ from the charges.
                    // Answering No leaves CassaCorrente as an empty new Cassa without calling
                    // NuovoConto.
                    if ((DaSaldare <= 0) && (FunzioniNumeriche.Arrotonda(TotaleAcconti.GetValueOrDefault() + EventoCorrente.Sconto.GetValueOrDefault(), 2) != FunzioniNumeriche.Arrotonda(TotaleAddebiti.GetValueOrDefault(), 2)))
                    {
                        MessageBoxResult rispostasaldo = MessageBox.Show("Attenzione gli addebiti risultano tutti saldati, confermi l'emissione di un nuovo conto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (rispostasaldo == MessageBoxResult.No)
                            return;
                    }
                    NuovoConto();
                }
                else
                {
                    // Declining a new document clears CassaCorrente and goes back to the event
                    // management page.
                    CassaCorrente = null;
                    InfoPage.CambiaPage<UCMatrimoniEventiGestione>(ListaUC, this);
                }
            }
        }
    }
}
