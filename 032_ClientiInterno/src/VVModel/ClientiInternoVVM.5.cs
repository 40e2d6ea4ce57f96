/*
 * Builds two FE reports by joining client rows from provider with the portal list (FE) and the
 * per-year records (FEAnno) fetched from the WSAttivazioni web service. StampaFE makes one row per
 * client, portal and year record of the chosen EsercizioFE. It also tallies counts, amounts, costs
 * and revenues per category and passes them to the report as formatted parameters. OccupazioneFE
 * groups portals by their trimmed Utente and sums document counts. It then reads each portal's
 * counters through a FatturazioneElettronicaVVM and lists purchased, used and residual documents.
 * Both methods depend on the view model's EsercizioFE and end by showing a report over the
 * collected rows.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using ClientiInterno.Model;

namespace ClientiInterno.VVModel
{
    /// <summary>
    /// View-View Model per gestione clienti interno
    /// </summary>
    public partial class ClientiInternoVVM : System.ComponentModel.INotifyPropertyChanged
    {
        //************************************
        /// <summary>
        /// Stampa FE
        /// </summary>
        internal void StampaFE()
        {
            // Loads all portals and all year records in full; matching by portal and year happens
            // in memory below.
            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient wsAtt = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<LibreriaWS.WSAttivazioni.FE> fes = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>(wsAtt.GetListaFE());
            ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> feannos = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(wsAtt.GetListaFEAnnoEI());
            ObservableCollection<StampaFE> clientiFE = provider.GetClientiFE(this);

            ObservableCollection<StampaFE> collFin = new ObservableCollection<StampaFE>();
            // Running totals for the three categories are accumulated for every matching year
            // record before the swNoXML and swSoloFE filters, so rows those filters exclude still
            // count in the report totals.
            TotaliFe ttf = new TotaliFe();
            foreach (StampaFE item in clientiFE)
            {
                // A client produces one row per FE sharing its Portale and per year record of that
                // FE whose Esercizio equals EsercizioFE; a client with no match produces no row.
                foreach (LibreriaWS.WSAttivazioni.FE fe in fes.Where(w => w.Portale == item.Portale))
                {
                    foreach (LibreriaWS.WSAttivazioni.FEAnno feanno in feannos.Where(w => w.IdFE == fe.Id && w.Esercizio == EsercizioFE))
                    {
                        StampaFE sf = new StampaFE();
                        // The row starts from the client's values, then the FE-specific fields are
                        // overwritten below.
                        Libreria.GestioneDB.CopiaProprieta(item, sf);
                        sf.DescrizioneFE = fe.Descrizione;
                        sf.Esercizio = feanno.Esercizio;
                        sf.NumeroDocumenti = feanno.NumeroDocumenti;
                        if (feanno.swConguaglio == true)
                            sf.Conguaglio = "X";
                        // A swSoloXml record counts as Xml, a swSoloInvio record as Invio, and a
                        // record with neither flag as Ai; a record with both flags true is counted
                        // in both Xml and Invio. For example, an Invio record with 100 documents
                        // and amount 50 adds 100 to NrInvio, 50 to ImportoInvio and costoai(100)
                        // to CostoInvio.
                        if (feanno.swSoloXml == true)
                        {
                            sf.swSoloXml = "S";
                            ttf.NrXml += feanno.NumeroDocumenti;
                            ttf.ImportoXml += Libreria.FunzioniNumeriche.ToDecimal(feanno.ImportoFatturaZENRELOR);
                        }
                        if (feanno.swSoloInvio == true)
                        {
                            sf.swSoloInvio = "S";
                            ttf.NrInvio += feanno.NumeroDocumenti;
                            ttf.ImportoInvio += Libreria.FunzioniNumeriche.ToDecimal(feanno.ImportoFatturaZENRELOR);
                            ttf.CostoInvio += costoai(feanno.NumeroDocumenti);
                        }
                        // No cost is added for the Xml category in this method, only for Invio and
                        // Ai.
                        if (feanno.swSoloXml != true && feanno.swSoloInvio != true)
                        {
                            ttf.NrAi += feanno.NumeroDocumenti;
                            ttf.ImportoAi += Libreria.FunzioniNumeriche.ToDecimal(feanno.ImportoFatturaZENRELOR);
                            ttf.CostoAi += costoai(feanno.NumeroDocumenti);
                        }
                        sf.ImportoFatturaZENRELOR = feanno.ImportoFatturaZENRELOR;
                        sf.PagamentoZENRELOR = feanno.PagamentoZENRELOR;
                        sf.Portale = fe.Portale;
                        // With swNoXML set, a row is kept only if its swSoloXml equals "N". Rows
                        // marked "S" above are dropped, and any other row is tested on the value
                        // it had after the copy from the client.
                        if (!swNoXML || (swNoXML && sf.swSoloXml == "N"))
                            collFin.Add(sf);
                    }

                }
            }
            // Revenue per category is amount minus cost; Xml revenue equals its amount. For
            // example, ImportoInvio 50 and CostoInvio 30 give RicaviInvio 20.
            ttf.RicaviXml = ttf.ImportoXml;
            ttf.RicaviInvio = ttf.ImportoInvio - ttf.CostoInvio;
            ttf.RicaviAi = ttf.ImportoAi - ttf.CostoAi;
            ttf.NrTotale = ttf.NrXml + ttf.NrInvio + ttf.NrAi;
            ttf.ImportoTotale = ttf.ImportoXml + ttf.ImportoInvio + ttf.ImportoAi;
            ttf.CostoTotale = ttf.CostoXml + ttf.CostoInvio + ttf.CostoAi;
            ttf.RicavoTotale = ttf.RicaviXml + ttf.RicaviInvio + ttf.RicaviAi;
            // This second filter uses the same test as swNoXML; it runs after the totals, so it
            // changes only the listed rows.
            if (swSoloFE)
                collFin = new ObservableCollection<StampaFE>(collFin.Where(w => w.swSoloXml == "N"));

            // Each ParametriReport pairs a name with a preformatted string. Counts use "#####0"
            // (whole number, at least one digit, no grouping) and money uses "#####0.00" (two
            // decimals), both in the current culture. For example, 1234.5 becomes "1234.50" when
            // the culture uses a period separator.
            List<Main.ParametriReport> lp = new List<Main.ParametriReport>();
            Main.ParametriReport parReport = new Main.ParametriReport();
            parReport.Nome = "NrXml";
            parReport.Valore = ttf.NrXml.ToString("#####0");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "NrInvio";
            parReport.Valore = ttf.NrInvio.ToString("#####0");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "NrAi";
            parReport.Valore = ttf.NrAi.ToString("#####0");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "NrTotale";
            parReport.Valore = ttf.NrTotale.ToString("#####0");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "ImportoXml";
            parReport.Valore = ttf.ImportoXml.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "ImportoInvio";
            parReport.Valore = ttf.ImportoInvio.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "ImportoAi";
            parReport.Valore = ttf.ImportoAi.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "ImportoTotale";
            parReport.Valore = ttf.ImportoTotale.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "CostoXml";
            parReport.Valore = ttf.CostoXml.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "CostoInvio";
            parReport.Valore = ttf.CostoInvio.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "CostoAi";
            parReport.Valore = ttf.CostoAi.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "CostoTotale";
            parReport.Valore = ttf.CostoTotale.ToString("#####0.00");
            lp.Add(parReport);

            parReport = new Main.ParametriReport();
            parReport.Nome = "RicaviXml";
            parReport.Valore = ttf.RicaviXml.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "RicaviInvio";
            parReport.Valore = ttf.RicaviInvio.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "RicaviAi";
            parReport.Valore = ttf.RicaviAi.ToString("#####0.00");
            lp.Add(parReport);
            parReport = new Main.ParametriReport();
            parReport.Nome = "RicavoTotale";
            parReport.Valore = ttf.RicavoTotale.ToString("#####0.00");
            lp.Add(parReport);

            // Opens the report over the filtered rows with the "ClientiInternoFe.rdlc" layout and
            // the sixteen parameters built above.
            Main.ElsatixRepo dr = new Main.ElsatixRepo("ClientiInterno", collFin, "ClientiInternoFe.rdlc", lp);
            dr.Show();
        }
        //************************************
        /// <summary>
        /// Occupazione FE
        /// </summary>
        internal void OccupazioneFE()
        {
            // Uses the same sources as StampaFE; year and flag filters are applied in memory
            // further down.
            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient wsAtt = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<LibreriaWS.WSAttivazioni.FE> fes = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>(wsAtt.GetListaFE());
            ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> feannos = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(wsAtt.GetListaFEAnnoEI());
            ObservableCollection<StampaFE> clientiFE = provider.GetClientiFE(this);

            // feVM is used here only to read each portal's counters through LeggiContatori.
            FatturazioneElettronica.DataAccess.FatturazioneElettronicaProvider feProvider = new FatturazioneElettronica.DataAccess.FatturazioneElettronicaProvider();
            FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM feVM = new FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM(feProvider);

            // portaliNew and feAnnosNew collect the portals and year records that rows are built
            // from, grouped by user below.
            ObservableCollection<LibreriaWS.WSAttivazioni.FE> portaliNew = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>();
            ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> feAnnosNew = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>();
            // Keeps only portals with swFattura set and year records of the selected EsercizioFE.
            fes = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>(fes.Where(w => w.swFattura));
            feannos = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(feannos.Where(w => w.Esercizio == EsercizioFE));
            // Inside the lambda EsercizioFE is the record's own property, not the view model's;
            // records where it is null or at least 2022 pass.
            feannos = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(feannos.Where(w => w.EsercizioFE == null || w.EsercizioFE >= 2022));
            // Records with swConguaglio true are dropped, so adjustment records never reach the
            // report.
            feannos = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(feannos.Where(w => w.swConguaglio == null || w.swConguaglio == false));
            // Only client rows whose LicenzaUso is null are processed.
            clientiFE = new ObservableCollection<StampaFE>(clientiFE.Where(w => w.LicenzaUso == null));
            foreach (StampaFE cliente in clientiFE)
            {
                // Clients without an invoiced portal are skipped. Otherwise the trimmed Utente of
                // the first matching portal selects every portal of that user, so a client is
                // linked to all portals sharing its user.
                if (fes.FirstOrDefault(w => w.Portale == cliente.Portale) != null)
                {
                    string utente = fes.FirstOrDefault(w => w.Portale == cliente.Portale).Utente.Trim();
                    foreach (LibreriaWS.WSAttivazioni.FE fe in fes.Where(w => w.Utente.Trim() == utente))
                    {
                        // portaliNew holds one copy per Portale; a later FE with the same Portale
                        // reuses the first copy.
                        LibreriaWS.WSAttivazioni.FE fenew = portaliNew.FirstOrDefault(w => w.Portale == fe.Portale);
                        if (fenew == null)
                        {
                            fenew = new LibreriaWS.WSAttivazioni.FE();
                            Libreria.GestioneDB.CopiaProprieta(fe, fenew);
                            portaliNew.Add(fenew);
                        }
                        foreach (LibreriaWS.WSAttivazioni.FEAnno feanno in feannos.Where(w => w.IdFE == fe.Id))
                        {
                            // One aggregated year record is kept per copied FE Id, starting from
                            // zero documents and summing NumeroDocumenti of each matching record;
                            // for example, records with 300 and 200 documents give 500.
                            LibreriaWS.WSAttivazioni.FEAnno feannonew = feAnnosNew.FirstOrDefault(w => w.IdFE == fenew.Id);
                            if (feannonew == null)
                            {
                                feannonew = new LibreriaWS.WSAttivazioni.FEAnno();
                                Libreria.GestioneDB.CopiaProprieta(feanno, feannonew);
                                feannonew.IdFE = fenew.Id;
                                feannonew.NumeroDocumenti = 0;
                                feAnnosNew.Add(feannonew);
                            }
                            feannonew.NumeroDocumenti += feanno.NumeroDocumenti;
                        }
                    }
                    // Also appends the original FE and year objects, one pair per matching year
                    // record, so the rows built below visit both the aggregated copies and these
                    // originals.
                    foreach (LibreriaWS.WSAttivazioni.FE fe in fes.Where(w => w.Utente.Trim() == utente))
                    {
                        foreach (LibreriaWS.WSAttivazioni.FEAnno feanno in feannos.Where(w => w.IdFE == fe.Id))
                        {
                            portaliNew.Add(fe);
                            feAnnosNew.Add(feanno);
                        }
                    }
                }
            }
            ObservableCollection<StampaFE> collFin = new ObservableCollection<StampaFE>();
            foreach (StampaFE item in clientiFE)
            {
                // doppio turns true after the first row produced for a client, so later rows for
                // that client get a label instead of repeating the name.
                bool doppio = false;
                foreach (LibreriaWS.WSAttivazioni.FE fe in portaliNew.Where(w => w.Portale == item.Portale))
                {
                    foreach (LibreriaWS.WSAttivazioni.FEAnno feanno in feAnnosNew.Where(w => w.IdFE == fe.Id))
                    {
                        // LeggiContatori receives the year record's portal credentials, the
                        // client's PartitaIva, the selected year, the summed document count and
                        // swSoloXml. A null result produces no row and leaves doppio unchanged.
                        FatturazioneElettronica.Model.StatisticheFE stat = feVM.LeggiContatori(feanno.Portale, feanno.Username, feanno.PasswordSito, feanno.CodiceAzienda, item.PartitaIva, EsercizioFE, feanno.NumeroDocumenti, feanno.swSoloXml);
                        if (stat != null)
                        {
                            StampaFE sf = new StampaFE();
                            Libreria.GestioneDB.CopiaProprieta(item, sf);
                            if (!doppio)
                                sf.Cliente = item.Cliente;
                            else
                                sf.Cliente = "* - " + item.LicenzaUso.ToString() + " - " + fe.Descrizione;
                            sf.Esercizio = feanno.Esercizio;
                            sf.LicenzaUso = item.LicenzaUso;
                            sf.NumeroDocumenti = feanno.NumeroDocumenti;
                            if (feanno.swConguaglio == true)
                                sf.Conguaglio = "X";
                            // Before 2022, purchased, used and residual all come from the portal
                            // counters.
                            sf.NumeroDocumentiPortale = stat.DocumentiAcquistati;
                            sf.NumeroDocumentiUtilizzati = stat.DocumentiUtilizzati;
                            sf.NumeroDocumentiResidui = stat.DocumentiResidui;
                            // From 2022 the purchased count is the record's NumeroDocumenti, and
                            // the residual is recomputed against the used count; for example, 500
                            // purchased and 620 used give -120.
                            if (feanno.Esercizio >= 2022)
                            {
                                sf.NumeroDocumentiPortale = feanno.NumeroDocumenti;
                                sf.NumeroDocumentiResidui = sf.NumeroDocumentiPortale - stat.DocumentiUtilizzati; ;
                            }
                            sf.Portale = fe.Portale;
                            collFin.Add(sf);
                            doppio = true;
                        }
                    }
                }
            }
            // Sorting by Cliente places labelled rows by their own text, not necessarily next to
            // their client's first row.
            collFin = new ObservableCollection<StampaFE>(collFin.OrderBy(o => o.Cliente));
            // The default answer is No, which keeps all rows.
            if (MessageBox.Show("Solo a consumo negativi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // Yes keeps rows before 2022 with a negative residual, and rows from 2022 whose
                // NumeroDocumenti is negative.
                collFin = new ObservableCollection<StampaFE>(collFin.Where(w => (w.NumeroDocumentiResidui < 0 && w.Esercizio < 2022) || (w.NumeroDocumenti < 0 && w.Esercizio >= 2022)));
            }
            // This report receives an empty parameter list; all data travels in the rows.
            List<Main.ParametriReport> lp = new List<Main.ParametriReport>();
            Main.ElsatixRepo dr = new Main.ElsatixRepo("ClientiInterno", collFin, "ClientiInternoFeUtilizzo.rdlc", lp);
            dr.Show();
        }
    }
}
