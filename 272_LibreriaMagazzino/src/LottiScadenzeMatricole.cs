/*
 * Records lot, expiry and serial-number detail for one warehouse movement line, in either the load
 * or the unload direction. GestioneLottiScadenzeMatricole reads the article's settings into the
 * three static flags, which it shares with the dialogs and resets on each call, and picks load
 * ("C") or unload ("S"). A load either makes an automatic lot or opens the load dialog. An unload
 * matches the line's saved rows against stock per lot, expiry and serial, then opens the unload
 * dialog or runs ScaricoAutomatico. ScaricoAutomatico spreads the quantity over stock by load date
 * and writes rows through AggiornaEsistenze only when the spread quantity equals the requested
 * one.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using LibreriaMagazzino.Model;
using System.Windows;
using Libreria;

namespace LibreriaMagazzino
{
   public static  class LottiScadenzeMatricole
   {   
        /// <summary>
        /// Static and rewritten on every call, so after a call they hold the last line's settings;
        /// they are also overwritten just before the expiry-only dialog at the end of the method.
        /// </summary>
        public static bool swGestioneLotti;
        public static bool swGestioneScadenze;
        public static bool swGestioneMatricole;

        public static void GestioneLottiScadenzeMatricole(string esistenza, string gestionelotti, bool? swlotti, string gestionescadenze, string gestionematricole, int idmovmag, 
                                                          DateTime datadocumento,Articoli articolo, int iddeposito,decimal quantita,int? idarticolosian, string lottosian, bool? swscaricoautomatico,Dgmagazzino dgm)
        {
                // A non-empty lot code counts only when swlotti is true; expiry tracking needs the
                // code "A", while any non-empty serial code turns serial tracking on.
                swGestioneLotti = false;
                if (!string.IsNullOrEmpty(gestionelotti) && swlotti == true)
                    swGestioneLotti = true;
                swGestioneScadenze = false;
                if (!string.IsNullOrEmpty(gestionescadenze) && gestionescadenze == "A")
                    swGestioneScadenze = true;
                swGestioneMatricole = false;
                if (!string.IsNullOrEmpty(gestionematricole))
                    swGestioneMatricole = true;
               
                string movimento = string.Empty;

                // The stock sign sets the direction first, and the lot sign then overrides it when
                // lots are tracked. With esistenza "+" and gestionelotti "-", the result is "S".
                // Any other combination leaves movimento empty and skips the switch.
                if (esistenza == "+")
                    movimento = "C";
                if (esistenza == "-")
                    movimento = "S";

                if (swGestioneLotti && gestionelotti == "+")
                    movimento = "C";
                if (swGestioneLotti && gestionelotti == "-")
                    movimento = "S";

                ObservableCollection<Movimentazionearticoli> listamovimenti = new ObservableCollection<Movimentazionearticoli>();

                switch (movimento)
                {
                    case "C": //carico

                        bool swcontinue = true;

                        
                        // Rows already saved for this line. If any exist, the article's
                        // swLottoDataCarico is cleared on the shared article object before the
                        // dialog reads it.
                        listamovimenti = MovimentiMagazzino.GetMovimentiArticoli(idmovmag);
                      
                        if (listamovimenti != null && listamovimenti.Count > 0)
                            articolo.swLottoDataCarico = false;

                        WPFLottiScadenzeMatricoleCarico wninserimento = new WPFLottiScadenzeMatricoleCarico();

                        //lotto automatico
                        if (swGestioneLotti && (articolo.swLottoAutomatico == true || dgm.swLottoAutomatico == true)
                            && (listamovimenti == null || listamovimenti.Count() == 0))
                        {
                            Movimentazionearticoli movlotto = new Movimentazionearticoli();
                            movlotto.IdMovimentiMagazzinoArticoli = idmovmag;

                            // Takes the next number from the "LOTTI" series for the document's
                            // year and writes it as six lowercase hex digits. For example, 255
                            // becomes "0000ff".
                            int numerolotto = Libreria.Varie.GetNumerazione("LOTTI", 0, 0, datadocumento.Year, 0, "", true);
                            string progressivolotto = string.Format("{0:x6}", numerolotto);

                            // Lot text is the short date plus "-" and the hex number, or the short
                            // date alone, or the year's last two digits plus "-" and the hex
                            // number. With number 255, the last form is "YY-0000ff".
                            if (articolo.swLottoDataCarico == true)
                                movlotto.Lotto = datadocumento.ToShortDateString() + "-" + progressivolotto;
                            else if (articolo.swLottiSoloDataCarico == true)
                                movlotto.Lotto = datadocumento.ToShortDateString();
                            else
                                movlotto.Lotto = datadocumento.Year.ToString("0000").Substring(2, 2) + "-" + progressivolotto;

                            movlotto.Quantita = quantita;
                            MovimentiMagazzino.AggiornaMovimento(movlotto);
                            listamovimenti.Add(movlotto);

                            // Clearing swcontinue stops the load dialog from opening once an
                            // automatic lot has been saved.
                            swcontinue = false;
                        }

                        if (swcontinue == true)
                        {
                            // The caption is the producer (when present), a space, then the code
                            // and description.
                            wninserimento.Articolo = string.Empty;
                            if (!string.IsNullOrEmpty(articolo.Produttore))
                                wninserimento.Articolo = articolo.Produttore.Trim() + " ";

                            wninserimento.Articolo = wninserimento.Articolo + articolo.Codice.Trim() + " " + articolo.Descrizione;
                            // The dialog gets a copy of the list, so edits it makes to its own
                            // collection do not change listamovimenti here.
                            wninserimento.ListaMovimenti = new ObservableCollection<Movimentazionearticoli>(listamovimenti);

                            wninserimento.IdArticolo = articolo.Id;
                            wninserimento.IdDeposito = iddeposito;
                            wninserimento.IdMovimentoMagazzino = idmovmag;
                            wninserimento.DataDocumento = datadocumento;

                            wninserimento.swGestioneScadenze = swGestioneScadenze;
                            wninserimento.swGestioneLotti = swGestioneLotti;
                            wninserimento.swGestioneMatricole = swGestioneMatricole;
                            wninserimento.GestioneMatricole = gestionematricole;
                            wninserimento.Quantita = quantita;
                            wninserimento.swLottiChiusuraCarico = dgm.swLottiChiusuraCarico;

                            wninserimento.swLottoDataCarico = articolo.swLottoDataCarico;

                            // Modal call: the method continues only after the user closes the
                            // dialog.
                            wninserimento.ShowDialog();

                        }

                        break;
                    case "S": //scarico

                        listamovimenti = MovimentiMagazzino.GetMovimentiArticoli(idmovmag);
                        // Under expiry code "V", rows that carry an expiry date are left out here.
                        // The expiry-only load dialog at the end of the method handles them.
                        if (gestionescadenze == "V")
                            listamovimenti = new ObservableCollection<Movimentazionearticoli>(listamovimenti.Where(d=> !d.DataScadenza.HasValue));

                        ObservableCollection<EsistenzaMovimentazionearticoli> listaesistenza = Lotti.GetEsistenzaScadenzaLottiMatricola(articolo.Id, iddeposito,idmovmag);

                        // Without stock rows nothing can be unloaded; the user is told, and the
                        // break skips both the dialog and automatic unloading.
                        if (listaesistenza.Count() == 0)
                        {
                            MessageBox.Show("Non esistono esistenza scadenza/lotti/matricole", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            break;
                        }


                        // Each saved row sets the unloaded quantity on the stock entry with the
                        // same expiry, lot, serial and both fishing codes. Only the first match is
                        // used, and saved rows with no matching stock are ignored.
                        foreach (Movimentazionearticoli movart in listamovimenti)
                        {
                            EsistenzaMovimentazionearticoli esistenzamov = listaesistenza.Where(dati => dati.DataScadenza == movart.DataScadenza && dati.Lotto == movart.Lotto && dati.Matricola == movart.Matricola
                                                                                                 && (dati.CodiceOriginePesca == movart.CodiceOriginePesca && dati.CodiceModalitaPesca == movart.CodiceModalitaPesca)).FirstOrDefault();

                            if (esistenzamov != null)
                                esistenzamov.QuantitaScaricata = movart.Quantita;

                        }

                        // A null or false automatic flag opens the interactive unload dialog; only
                        // true runs ScaricoAutomatico.
                        if (swscaricoautomatico == null || swscaricoautomatico == false)
                        {
                            //attiva interfaccia per selezione e per assegnazione q.tà da scaricare
                            WPFLottiScadenzeMatricoleScarico wnscarico = new WPFLottiScadenzeMatricoleScarico();

                            wnscarico.Articolo = string.Empty;
                            if (!string.IsNullOrEmpty(articolo.Produttore))
                                wnscarico.Articolo = articolo.Produttore.Trim() + " ";

                            wnscarico.Articolo = wnscarico.Articolo + articolo.Codice.Trim() + " " + articolo.Descrizione;
                            wnscarico.ListaMovimenti = new ObservableCollection<Movimentazionearticoli>(listamovimenti);
                            wnscarico.ListaEsistenze = new ObservableCollection<EsistenzaMovimentazionearticoli>(listaesistenza);

                            wnscarico.IdMovimentoMagazzino = idmovmag;

                            wnscarico.swGestioneScadenze = swGestioneScadenze;
                            wnscarico.swGestioneLotti = swGestioneLotti;
                            wnscarico.swGestioneMatricole = swGestioneMatricole;
                            wnscarico.GestioneMatricole = gestionematricole;
                            wnscarico.Quantita = quantita;
                            wnscarico.IdArticoloSian = idarticolosian;
                            wnscarico.LottoSian = lottosian;
                            wnscarico.DGMagazzino = dgm;

                            wnscarico.ShowDialog();

                         
                        }
                        else
                        {
                            //esegui scarico    
                            ScaricoAutomatico(listamovimenti,  listaesistenza,  quantita,gestionematricole,idmovmag,  lottosian,  dgm);
                        }


                        break;
                    default:
                        break;

                }

            // The expiry-only dialog runs when the expiry code is "V" and the line is an unload or
            // has no direction at all.
            if (!string.IsNullOrEmpty(gestionescadenze))
            {
                if (gestionescadenze == "V" && (string.IsNullOrEmpty(movimento) || movimento == "S"))
                {
                    // The flags are forced to expiry only, so the dialog shows just expiry fields
                    // even if lots or serials are tracked.
                    swGestioneLotti = false;
                    swGestioneScadenze = true;
                    swGestioneMatricole = false;

                    //devo interrogare solo i movimenti relativi alle scadenze per passare i dati per inventario
                    listamovimenti = MovimentiMagazzino.GetMovimentiArticoli(idmovmag);
                    // Keeps only rows that carry an expiry date, the opposite filter from the
                    // unload branch.
                    listamovimenti = new ObservableCollection<Movimentazionearticoli>(listamovimenti.Where(x => x.DataScadenza.HasValue));

                    WPFLottiScadenzeMatricoleCarico wninserimento = new WPFLottiScadenzeMatricoleCarico();
                    
                    wninserimento.Articolo = string.Empty;
                    if (!string.IsNullOrEmpty(articolo.Produttore))
                        wninserimento.Articolo = articolo.Produttore.Trim() + " ";

                    wninserimento.Articolo = wninserimento.Articolo + articolo.Codice.Trim() + " " + articolo.Descrizione;
                    wninserimento.ListaMovimenti = new ObservableCollection<Movimentazionearticoli>(listamovimenti);

                    wninserimento.IdArticolo = articolo.Id;
                    wninserimento.IdDeposito = iddeposito;
                    wninserimento.IdMovimentoMagazzino = idmovmag;
                    wninserimento.DataDocumento = datadocumento;
                    // Months to expiry for sale are passed only in this call of the load dialog.
                    wninserimento.Mesi = articolo.MesiScadenzaVendita;

                    wninserimento.swGestioneScadenze = swGestioneScadenze;
                    wninserimento.swGestioneLotti = swGestioneLotti;
                    wninserimento.swGestioneMatricole = swGestioneMatricole;
                    wninserimento.GestioneMatricole = gestionematricole;
                    wninserimento.Quantita = quantita;

                    wninserimento.swLottiChiusuraCarico = dgm.swLottiChiusuraCarico;

                    wninserimento.swLottoDataCarico = articolo.swLottoDataCarico;

                    wninserimento.ShowDialog();
                }
            }
        }        
      

        /// <summary>
        /// Fills stock entries in order of load date (first in, first out). Entries already given a
        /// quantity by saved rows keep it. Example: quantita 10 and stock A=4, B=8, both at zero. A
        /// gets min(10-0, 4)=4, then B gets min(10-4, 8)=6, and the sum 10 triggers the write.
        /// </summary>
        private static void ScaricoAutomatico(ObservableCollection<Movimentazionearticoli> listamovimenti, ObservableCollection<EsistenzaMovimentazionearticoli> listaesistenza, decimal quantita, 
                                              string gestionematricole, int idmovmag, string lottosian, Dgmagazzino dgm)
        {
            decimal? qtabase = 0m;

            foreach (EsistenzaMovimentazionearticoli dati in listaesistenza.OrderBy(d=> d.DataCarico))
            {
                // The running total is taken again for each entry, so quantities already set,
                // including those from saved rows, count toward the requested quantity.
                if (dati.QuantitaScaricata == 0)
                {
                    qtabase = listaesistenza.Sum(x => x.QuantitaScaricata);

                    if (qtabase != quantita)
                    {
                        // With serial code "S", each entry still at zero gets 1 while the total
                        // differs from quantita.
                        if (gestionematricole == "S")
                            dati.QuantitaScaricata = 1;
                        else
                        { 
                            decimal resto = quantita - qtabase.Value;
                            if (resto > dati.Esistenza)
                                dati.QuantitaScaricata = dati.Esistenza;
                            else
                                dati.QuantitaScaricata = resto;

                            // If entries already assigned exceed quantita, resto is negative and
                            // the entry is clamped to zero.
                            if (dati.QuantitaScaricata < 0)
                                dati.QuantitaScaricata = 0;

                        }
                    }
                }

                // Expiry warnings are checked only for entries that are actually being unloaded,
                // and they only warn; the quantity stays assigned.
                if (dati.QuantitaScaricata != 0)
                {
                    //controllo scadenze solo scarichi
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(dati.DataScadenza) && dati.DataScadenza < DateTime.Now.Date)                    
                    {
                        MessageBox.Show("Articolo con data scadenza scaduta", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    }
                    else
                    { 
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(dati.DataScadenza) && !Libreria.FunzioniNumeriche.IsNullOrZero(dgm.NrGiorniAvvisoScadenze ))
                        {
                            // Warns when today falls inside the warning window. With 10 warning
                            // days, it warns once today is later than the expiry date minus 10
                            // days.
                            if ( dati.DataScadenza!.Value.AddDays(dgm.NrGiorniAvvisoScadenze.Value * -1) < DateTime.Now.Date)
                            { 
                                MessageBox.Show("Articolo con scadenza prossima ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                            }
                        }                        
                    }


                }
            }
            
            // Nothing is written unless the spread total equals quantita exactly. If stock is too
            // small, for example, the line's rows stay as they were.
            qtabase = listaesistenza.Sum(x => x.QuantitaScaricata);
            if (qtabase == quantita)
                AggiornaEsistenze(idmovmag, listamovimenti, lottosian,listaesistenza);

        }


        /// <summary>
        /// Writes the rows for this line first, keeping each stock entry's own lot (empty lotto).
        /// It then writes the same stock quantities to each movement that GetMovimentiProvenienza
        /// returns for this line, where a non-empty lottosian replaces the lot.
        /// </summary>
        private static void AggiornaEsistenze(int idmovmag,ObservableCollection<Movimentazionearticoli> listamovimenti,string lottosian, ObservableCollection<EsistenzaMovimentazionearticoli> listaesistenza)
        {
            AggiornaEsistenze(listamovimenti, idmovmag, string.Empty,listaesistenza);

            ObservableCollection<Movimentimagazzinoarticoli> elencomovimenti = MovimentiMagazzino.GetMovimentiProvenienza(idmovmag);

            foreach (Movimentimagazzinoarticoli movtestata in elencomovimenti)
            {
                ObservableCollection<Movimentazionearticoli> listamov = MovimentiMagazzino.GetMovimentiArticoli(movtestata.Id);
                AggiornaEsistenze(listamov, movtestata.Id, lottosian, listaesistenza);
            }
        }

        /// <summary>
        /// Reconciles one movement's rows against stock. Rows whose stock entry ends at zero are
        /// deleted, rows with a nonzero entry are updated in place, and a missing row is created.
        /// </summary>
        private static void AggiornaEsistenze(ObservableCollection<Movimentazionearticoli> elencomovimenti, int idmovmag, string lotto, ObservableCollection<EsistenzaMovimentazionearticoli> listaesistenza)
        {         
            //1) se nessun movimento scaricato cancello riga
            foreach (EsistenzaMovimentazionearticoli esistenza in listaesistenza.Where(x => x.QuantitaScaricata == 0))
            {

                // Rows are matched on expiry, lot, serial and both fishing codes. Only the first
                // match is deleted, so a second row with the same key would stay.
                Movimentazionearticoli movart = elencomovimenti.Where(dati =>  dati.DataScadenza == esistenza.DataScadenza && dati.Lotto == esistenza.Lotto && dati.Matricola == esistenza.Matricola
                                                                                                 && (dati.CodiceOriginePesca == esistenza.CodiceOriginePesca && dati.CodiceModalitaPesca == esistenza.CodiceModalitaPesca)).FirstOrDefault();
                if (movart != null)                
                    MovimentiMagazzino.CancellaMovimento(movart);
                
            }

            foreach (EsistenzaMovimentazionearticoli esistenza in listaesistenza.Where(x => x.QuantitaScaricata != 0))
            {

                // When lotto is non-empty, it replaces the stock entry's lot both in matching and
                // in any new row, so rows keyed by the override lot are the ones updated.
                string lottoappoggio = esistenza.Lotto;
                if (!string.IsNullOrEmpty(lotto))
                    lottoappoggio = lotto;

                Movimentazionearticoli movart = elencomovimenti.Where(dati =>  dati.DataScadenza == esistenza.DataScadenza && dati.Lotto == lottoappoggio && dati.Matricola == esistenza.Matricola
                                                                                                 && (dati.CodiceOriginePesca == esistenza.CodiceOriginePesca && dati.CodiceModalitaPesca == esistenza.CodiceModalitaPesca) ).FirstOrDefault();

                if (movart != null)
                {
                    // The row's quantity is replaced by the stock entry's unloaded quantity rather
                    // than added to it.
                    movart.Quantita = esistenza.QuantitaScaricata;
                    MovimentiMagazzino.AggiornaMovimento(movart);
                }
                else
                {
                    // A new row is tied to idmovmag and copies the matching key fields, so a later
                    // run finds and updates it instead of adding a duplicate.
                    movart = new Movimentazionearticoli();
                    movart.IdMovimentiMagazzinoArticoli = idmovmag;
                    movart.DataScadenza = esistenza.DataScadenza;
                    movart.Lotto = lottoappoggio;
                    movart.Matricola = esistenza.Matricola;
                    movart.Quantita = esistenza.QuantitaScaricata;                    
                    movart.CodiceOriginePesca = esistenza.CodiceOriginePesca;
                    movart.CodiceModalitaPesca = esistenza.CodiceModalitaPesca;

                    MovimentiMagazzino.AggiornaMovimento(movart);
                }
            }
        }
    }
  

}
