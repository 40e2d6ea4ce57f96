/*
 * Loads a CEE balance sheet for the current year and turns one section of it into a tree of up to
 * five levels for display and totals. CaricaTassonomia filters the taxonomy to the current balance
 * type and year, reads or creates the balance, fills in account codes and names, adds a value row
 * for every taxonomy node, and opens the assets section. When the year has no taxonomy, it can
 * instead import another year's settings in debug mode. CaricaBilancio finds a section's root
 * node, builds ListaSezione with the per-year settings, and then builds the ElencoSezione tree,
 * giving each node a Tag made from its level and position. The tree builder and
 * CalcoloTotaliBilancio step the same position fields (ARigo, IRigo, NumRigo, LetRigo, RigoRigo,
 * LivelloBilancio), and each resets them before use.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using BilancioCEE.DataAccess;
using BilancioCEE.Model;
using Controlli;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using LibreriaContabilita.DataAccess;
using System.Windows.Controls;



namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        #region Letture dati

        /// <summary>
        /// swTassonomia true processes only the taxonomy: no balance is read, no account names are
        /// filled and no section is displayed. Only in that mode is the import from another year
        /// offered.
        /// </summary>
        internal void CaricaTassonomia(Boolean swTassonomia)
        {
            // Nothing loads until the sub-account list is present, since the account lookups below
            // read it.
            if (ListaSottoconti == null)
                return;
            // The order panel shows for years up to 2015 and is hidden from 2016 onwards.
            swPannelloOrdini = Visibility.Visible;
            if (Esercizio > 2015)
                swPannelloOrdini = Visibility.Hidden;
            // Narrows ListaTassonomia to nodes of the current balance type that have a setting for
            // this year. An empty result sends control to the import branch below.
            LetturaTassonomia(Esercizio);
            if (!swTassonomia)
            {
                // Reads the stored balance for the year; a null result means none has been saved
                // yet.
                BilancioCorrente = provider.LeggiBilancio(Esercizio);
                if (BilancioCorrente == null)
                {
                    // A new balance starts with an empty value list, so the code-filling loop
                    // below does nothing unless the user runs the calculation.
                    BilancioCorrente = new Ceebilancio();
                    BilancioCorrente.ListaValori = new ObservableCollection<Ceebilanciovalori>();
                    BilancioCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                    BilancioCorrente.Esercizio = Esercizio;
                    BilancioCorrente.TipoBilancio = TipoBilancio;
                    MessageBoxResult mr = MessageBox.Show("Effettuo il calcolo?", 
                        InfoGlobali.TitoloMessaggio, 
                        MessageBoxButton.YesNo, 
                        MessageBoxImage.Question, 
                        MessageBoxResult.Yes);

                    if (mr == MessageBoxResult.Yes)
                        CalcoloBilancioCee();
                }
                
                // Fills each linked account's code and description: types C, F and S look them up
                // in ListaClifor, type G in ListaSottoconti, and other types are left unchanged.
                // First throws InvalidOperationException when an account id is missing from its
                // list.
                foreach (Ceebilanciovalori item in BilancioCorrente.ListaValori)
                {
                    foreach (Ceebilancioconti itemc in item.ListaConti)
                    {
                        switch (itemc.Tipo)
                        {
                            case "C":
                            case "F":
                            case "S":
                                itemc.CodiceConto = ListaClifor.First(x => x.Id == itemc.IdSottoconto).Codice;
                                itemc.Descrizioneconto = ListaClifor.First(x => x.Id == itemc.IdSottoconto).RagionprineVane;
                                break;
                            case "G":
                                itemc.CodiceConto = ListaSottoconti.First(x => x.Id == itemc.IdSottoconto).Codice;
                                itemc.Descrizioneconto = ListaSottoconti.First(x => x.Id == itemc.IdSottoconto).Descrizione;
                                break;

                            default:
                                break;
                        }
                    }
                }
            }

            if (ListaTassonomia.Count() == 0)
            {
                // Import is offered only in debug mode and only for a taxonomy-only load; in every
                // other case an error is shown and nothing more is loaded.
                if (swTassonomia && InfoGlobali.ModalitaDebug)
                {
                    MessageBoxResult messaggio;
                    messaggio = MessageBox.Show("Tassonomia non esistente, importo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                    if (messaggio != MessageBoxResult.Yes)
                        return;

                    // An empty entry or a year of 0 stops the import before anything is written.
                    InputBox info = new InputBox("Anno di importazione", TipoTexbox.IntBio, 4);
                    info.ShowDialog();
                    Int32 anno = 0;
                    if (!String.IsNullOrEmpty(info.Valore.ToString()))
                        anno = info.ValoreIntero;
                    if (anno == 0)
                        return;

                    // Takes the per-year settings saved under the chosen year; if there are none,
                    // the import stops with nothing written.
                    ObservableCollection<Tassonomiabilanciesercizi> lista = new ObservableCollection<Tassonomiabilanciesercizi>(ListaTassonomieEsercizi.Where(x => x.Anno == anno));
                    if (lista.Count() == 0)
                        return;

                    foreach (Tassonomiabilanciesercizi item in lista)
                    {
                        // Before each record goes to AggiornaTassonomiaEsercizi, its Id is set to
                        // 0 and its year to Esercizio. A date that already has a value is replaced
                        // with 31 December of Esercizio.
                        item.Id = 0;
                        item.Anno = Esercizio;
                        if (!FunzioniNumeriche.IsNullOrZero<DateTime?>(item.DataTassonomia))
                            item.DataTassonomia = new DateTime(Esercizio, 12, 31);
                        provider.AggiornaTassonomiaEsercizi(item);
                    }
                    // The list is reread from the provider and the method calls itself, so
                    // LetturaTassonomia can now find the new year's settings. If it still finds
                    // none, the prompt appears again.
                    ListaTassonomieEsercizi = provider.GetTassonomieEsercizi();
                    AggiornaOrdineTassonomia();
                    CaricaTassonomia(swTassonomia);
                }
                else
                    MessageBox.Show("Tassonomia non esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // Ensures one value row for each taxonomy node, matched by IdTassonomia; a missing
                // row is added with an empty account list and linked to the current balance's Id.
                foreach (Tassonomiabilanci item in ListaTassonomia)
                {
                    Ceebilanciovalori riga = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == item.Id);
                    if (riga == null)
                    {
                        riga = new Ceebilanciovalori();
                        riga.IdCeeBilancio = BilancioCorrente.Id;
                        riga.IdTassonomia = item.Id;
                        riga.ListaConti = new ObservableCollection<Ceebilancioconti>();
                        BilancioCorrente.ListaValori.Add(riga);
                    }
                }

                // Raccordi are read for the id of the current balance type and the year; First
                // throws if TipoBilancio has no entry in ListaTipoBilancio.
                ListaRaccordi = provider.LeggiRaccordi(ListaTipoBilancio.First(x => x.Codice == TipoBilancio).Id, Esercizio);

                // A full load always opens on the assets section.
                if (!swTassonomia)
                    CaricaBilancio("AP");
            }
        }
        /// <summary>
        /// Sets swAnno on the shared taxonomy objects themselves, so the flag reflects the last
        /// year checked. If ListaTassonomie is null, the previous ListaTassonomia is kept.
        /// </summary>
        private void LetturaTassonomia(Int32 anno)
        {
            if (ListaTassonomie == null)
                return;
            ListaTassonomia = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == TipoBilancio));
            foreach (Tassonomiabilanci item in ListaTassonomia)
            {
                item.swAnno = true;
                if (ListaTassonomieEsercizi.FirstOrDefault(x => x.IdTassonomia == item.Id && x.Anno == anno) == null)
                    item.swAnno = false;
            }
            // Keeps only flagged nodes. For example, 40 nodes of the type, of which 35 have a
            // setting for anno, leave 35.
            ListaTassonomia = new ObservableCollection<Tassonomiabilanci>(ListaTassonomia.Where(x => x.swAnno));
        }

        /// <summary>
        /// Nothing happens when UCBL is null or the section code is not one of AP, PP, AO or E.
        /// </summary>
        internal void CaricaBilancio(String sezione)
        {
            if (UCBL != null)
            {
                Int32 idparent = 0;
                switch (sezione)
                {
                    case "AP": //attivo patrimoniale
                        // Assets and liabilities hang under the type's P node: first the P node,
                        // then its child of type AP or PP. First throws if either is missing.
                        idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Tipo == "P").Id;
                        idparent = ListaTassonomia.First(x => x.Tipo == "AP" && x.IdParent == idparent).Id;
                        CaricaBilancio("AP", idparent);
                        break;
                    case "PP": //passivo patrimoniale
                        idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Tipo == "P").Id;
                        idparent = ListaTassonomia.First(x => x.Tipo == "PP" && x.IdParent == idparent).Id;
                        CaricaBilancio("PP", idparent);
                        break;
                    case "AO":
                        // For AO the O node itself is the parent of the section's roots.
                        idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Tipo == "O").Id;
                        CaricaBilancio("AO", idparent);
                        break;
                    case "E": //conto economico
                        // The income statement root is found by its description text rather than
                        // by its type.
                        idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Descrizione == "Conto economico").Id;
                        CaricaBilancio("E", idparent);
                        break;
                    default:
                        break;
                }
            }
        }

        internal void CaricaBilancio(String sezione, Int32 idparent)
        {
            SezioneBilancio = sezione;
            ListaSezione = new ObservableCollection<BilancioSezione>();
            // Only nodes whose Tipo equals the section code are taken, and the year's settings
            // override the copied order, calculated, font, enabled and visible values. The year
            // record exists because LetturaTassonomia kept only nodes with a setting for
            // Esercizio; without it, the reads below throw NullReferenceException.
            foreach (var item in ListaTassonomia.Where(x => x.Tipo == SezioneBilancio))
            {
                var tassonomia = new BilancioSezione();
                GestioneDB.CopiaProprieta(item, tassonomia);
                var tassonomiaEserc = ListaTassonomieEsercizi.FirstOrDefault(x => x.IdTassonomia == item.Id && x.Anno == Esercizio);
                tassonomia.Ordine = tassonomiaEserc.Ordine;
                tassonomia.swCalcolato = tassonomiaEserc.swCalcolato;
                tassonomia.FontWeight = tassonomiaEserc.FontWeight;
                tassonomia.swEnabled = tassonomiaEserc.swEnabled;
                tassonomia.swVisibile = tassonomiaEserc.swVisibile;
                ListaSezione.Add(tassonomia);
            }

            // All four known sections build the tree the same way; any other code leaves
            // ElencoSezione as it was before the checks run.
            switch (SezioneBilancio)
            {
                case "AP": //attivo patrimoniale
                    CaricaTreeViewSezione(idparent);
                    break;
                case "PP": //passivo patrimoniale
                    CaricaTreeViewSezione(idparent);
                    break;
                case "AO":
                    CaricaTreeViewSezione(idparent);
                    break;
                case "E": //conto economico
                    CaricaTreeViewSezione(idparent);
                    break;
                default:
                    break;
            }
            
            CtrBilancio();
        }

        public void CaricaTreeViewSezione(Int32 idparent)
        {
            // Only top-level sections with a non-zero Id become ASezione roots. Each root resets
            // the lower indices, then builds bridator subtree.
            var sezioni = ListaSezione.Where(x => x.IdParent == idparent).OrderBy(o => o.Ordine);
            // Replacing ElencoSezione drops the tree of the previously shown section.
            ElencoSezione = new ObservableCollection<ASezione>();
            foreach (BilancioSezione item in sezioni)
            {
                if (item.Id != 0)
                {
                    ASezione tree = new ASezione();
                    GestioneDB.CopiaProprieta(item, tree);
                    tree.ListaI = new ObservableCollection<ISezione>();
                    LeggiValori(tree);
                    ElencoSezione.Add(tree);
                    // ARigo records this root's position, and the level is set to 1 so the
                    // recursive call numbers the root's children as level 2.
                    ARigo = ElencoSezione.IndexOf(tree);
                    IRigo = 0;
                    NumRigo = 0;
                    LetRigo = 0;
                    RigoRigo = 0;
                    LivelloBilancio = 1;
                    tree.Tag = CreaTag();
                    treenodiSezione(item.Id);
                }
            }
        }

        /// <summary>
        /// Attaches the children of idparent under the current node, using the position fields to
        /// find where they go. Level 2 goes into the root's ListaI, level 3 into the current
        /// ISezione's ListaNum, level 4 into ListaLet and level 5 into ListaRigo. Nodes deeper than
        /// level 5 are not added, but their descendants are still visited.
        /// </summary>
        private void treenodiSezione(Int32 idparent)
        {
            var sezioni = ListaSezione.Where(x => x.IdParent == idparent).OrderBy(o => o.Ordine);
            LivelloBilancio++;
            foreach (var item in sezioni)
            {
                ObservableCollection<ISezione> listaI = new ObservableCollection<ISezione>();
                ObservableCollection<NumSezione> listaNum = new ObservableCollection<NumSezione>();
                ObservableCollection<LetSezione> listaLet = new ObservableCollection<LetSezione>();
                switch (LivelloBilancio)
                {
                    case 2://A.I , B.I, A.II, B.II
                        ISezione Isezione = new ISezione();
                        GestioneDB.CopiaProprieta(item, Isezione);
                        LeggiValori(Isezione);
                        if (ElencoSezione[ARigo].ListaI == null)
                            ElencoSezione[ARigo].ListaI = new ObservableCollection<ISezione>();
                        ElencoSezione[ARigo].ListaI.Add(Isezione);
                        // The new node's position becomes IRigo, which its own children use to
                        // find it, and the deeper counters restart for them.
                        IRigo = ElencoSezione[ARigo].ListaI.IndexOf(Isezione);
                        NumRigo = 0;
                        LetRigo = 0;
                        RigoRigo = 0;
                        Isezione.Tag = CreaTag();
                        break;
                    case 3: //1,2,3 ... 1,2,3 ... 1,2,3 ... etc.
                        NumSezione NumeroSezione = new NumSezione();
                        GestioneDB.CopiaProprieta(item, NumeroSezione);
                        LeggiValori(NumeroSezione);
                        // The new collection holds the same node objects as the root's ListaI, so
                        // adding to listaI[IRigo].ListaNum changes the tree itself.
                        listaI = new ObservableCollection<ISezione>(ElencoSezione[ARigo].ListaI);
                        if (listaI[IRigo].ListaNum == null)
                            listaI[IRigo].ListaNum = new ObservableCollection<NumSezione>();
                        listaI[IRigo].ListaNum.Add(NumeroSezione);
                        NumRigo = listaI[IRigo].ListaNum.IndexOf(NumeroSezione);
                        LetRigo = 0;
                        RigoRigo = 0;
                        NumeroSezione.Tag = CreaTag();
                        break;
                    case 4: //1.a), 1.b), 1.c) ... 2.a), 2.b), 2.c) ... 3.a) 3.b) 3.c) ... etc...
                        LetSezione LetteraSezione = new LetSezione();
                        GestioneDB.CopiaProprieta(item, LetteraSezione);
                        LeggiValori(LetteraSezione);
                        listaI = new ObservableCollection<ISezione>(ElencoSezione[ARigo].ListaI);
                        // Two lookups deep: IRigo selects the ISezione and NumRigo selects the
                        // NumSezione that receives the letter node.
                        listaNum = new ObservableCollection<NumSezione>(listaI[IRigo].ListaNum);
                        if (listaNum[NumRigo].ListaLet == null)
                            listaNum[NumRigo].ListaLet = new ObservableCollection<LetSezione>();
                        listaNum[NumRigo].ListaLet.Add(LetteraSezione);
                        LetRigo = listaNum[NumRigo].ListaLet.IndexOf(LetteraSezione);
                        RigoRigo = 0;
                        LetteraSezione.Tag = CreaTag();
                        break;
                    case 5: //1) 1)  1) ... 2) 2) 2) ... 3) 3) 3) ... etc...
                        RigoSezione RigoLetSezione = new RigoSezione();
                        GestioneDB.CopiaProprieta(item, RigoLetSezione);
                        LeggiValori(RigoLetSezione);
                        listaI = new ObservableCollection<ISezione>(ElencoSezione[ARigo].ListaI);
                        listaNum = new ObservableCollection<NumSezione>(listaI[IRigo].ListaNum);
                        listaLet = new ObservableCollection<LetSezione>(listaNum[NumRigo].ListaLet);
                        if (listaLet[LetRigo].ListaRigo == null)
                            listaLet[LetRigo].ListaRigo = new ObservableCollection<RigoSezione>();
                        listaLet[LetRigo].ListaRigo.Add(RigoLetSezione);
                        RigoRigo = listaLet[LetRigo].ListaRigo.IndexOf(RigoLetSezione);
                        RigoLetSezione.Tag = CreaTag();
                        break;
                    default:
                        break;
                }

                treenodiSezione(item.Id);
                // Balances the increment the recursive call made at bridator start, not the one in this
                // call.
                LivelloBilancio--;
            }
            // After all children are done, clear the indices below this level. The next sibling
            // subtree then starts bridator counting from zero.
            switch (LivelloBilancio)
            {
                case 2:
                    IRigo = 0;
                    NumRigo = 0;
                    LetRigo = 0;
                    RigoRigo = 0;
                    break;
                case 3:
                    NumRigo = 0;
                    LetRigo = 0;
                    RigoRigo = 0;
                    break;
                case 4:
                    LetRigo = 0;
                    RigoRigo = 0;
                    break;
                // Level 5 has no counter below it, so nothing is cleared; calls deeper than level
                // 5 fall to the default case.
                case 5:
                    break;
                default:
                    break;
            }

        }

        /// <summary>
        /// Builds the position key: one digit for the level, then the five counters at two digits
        /// each. For example, level 4 with ARigo 0, IRigo 1, NumRigo 2, LetRigo 3 and RigoRigo 0
        /// gives "40001020300". A counter of 100 or more takes three digits and makes the key
        /// longer.
        /// </summary>
        private String CreaTag()
        {
            String tag = String.Empty;
            tag = LivelloBilancio.ToString("0") + ARigo.ToString("00") + IRigo.ToString("00") + NumRigo.ToString("00") + LetRigo.ToString("00") + RigoRigo.ToString("00");
            return tag;
        }

        /// <summary>
        /// Computed values are cleared first. Then every node is visited children-first, so a
        /// parent's total comes after bridator children's totals.
        /// </summary>
        public void CalcoloTotaliBilancio(Boolean swCarico)
        {
            // These are the builder's position fields, reset and then stepped alongside the sorted
            // loops. They point at the node each loop is on only while every list is still in
            // Ordine order, as the builder left it.
            ARigo = 0;
            IRigo = 0;
            NumRigo = 0;
            LetRigo = 0;
            RigoRigo = 0;

            // Rows whose taxonomy node is not in ListaTassonomia, or that lack a setting for the
            // year, are skipped. Rows of other sections, and rows not marked calculated, keep
            // their amounts.
            foreach (Ceebilanciovalori item in BilancioCorrente.ListaValori)
            {
                Tassonomiabilanci tasso = ListaTassonomia.FirstOrDefault(x => x.Id == item.IdTassonomia);
                if (tasso == null)
                    continue;
                Tassonomiabilanciesercizi tassoEserc = ListaTassonomieEsercizi.FirstOrDefault(x => x.IdTassonomia == tasso.Id && x.Anno == Esercizio);
                if (tassoEserc == null)
                    continue;
                if (tasso.Tipo == SezioneBilancio && tassoEserc.swCalcolato.GetValueOrDefault())
                    item.Importo = null;
            }

            foreach (BilancioSezione itemA in ElencoSezione.OrderBy(x => x.Ordine))
            {
                IRigo = 0;
                // A null child list at any depth skips that level, and the parent is still
                // totalled.
                if (ElencoSezione[ARigo].ListaI != null)
                {
                    foreach (BilancioSezione itemI in ElencoSezione[ARigo].ListaI.OrderBy(x => x.Ordine))
                    {
                        NumRigo = 0;
                        ListaTassonomia.First(x => x.Id == itemI.Id);
                        if (ElencoSezione[ARigo].ListaI[IRigo].ListaNum != null)
                        {
                            foreach (BilancioSezione itemNum in ElencoSezione[ARigo].ListaI[IRigo].ListaNum.OrderBy(x => x.Ordine))
                            {
                                LetRigo = 0;
                                if (ElencoSezione[ARigo].ListaI[IRigo].ListaNum[NumRigo].ListaLet != null)
                                {
                                    foreach (BilancioSezione itemLet in ElencoSezione[ARigo].ListaI[IRigo].ListaNum[NumRigo].ListaLet.OrderBy(x => x.Ordine))
                                    {
                                        RigoRigo = 0;
                                        if (ElencoSezione[ARigo].ListaI[IRigo].ListaNum[NumRigo].ListaLet[LetRigo].ListaRigo != null)
                                        {
                                            foreach (BilancioSezione itemRigo in ElencoSezione[ARigo].ListaI[IRigo].ListaNum[NumRigo].ListaLet[LetRigo].ListaRigo.OrderBy(x => x.Ordine))
                                            {
                                                // Each counter advances after its node is totalled,
                                                // so the next sibling is reached at the next index.
                                                AggiornRigoTotale(itemRigo);
                                                RigoRigo++;
                                            }
                                        }
                                        AggiornRigoTotale(itemLet);
                                        LetRigo++;
                                    }
                                }
                                AggiornRigoTotale(itemNum);
                                NumRigo++;
                            }
                        }
                        AggiornRigoTotale(itemI);
                        IRigo++;
                    }
                }
                // ARigo ends equal to the number of roots; the lower counters end one past the
                // last node at their depth.
                AggiornRigoTotale(itemA);
                ARigo++;
            }

            // With swCarico, the checks run and the section is rebuilt from ListaTassonomia, which
            // replaces ElencoSezione and resets the counters again.
            if (swCarico)
            {
                CtrBilancio();
                CaricaBilancio(SezioneBilancio);
            }
        }

        #endregion
    }
}
