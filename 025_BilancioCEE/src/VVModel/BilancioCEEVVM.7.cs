/*
 * Handles the prospects of the current notes profile: switching them on or off, importing them
 * from another profile, and editing their introduction, comment and conformity texts in a rich
 * text box. Switching one prospect cascades through the prospect-year rows whose IdParent points
 * to it, saving each level through provider and then reloading ListaProfiliNi and redrawing the
 * profile tree. Editing takes two steps: a Modifica method loads the chosen text into
 * txtDocumento, stores its kind and id in the box's Tag and sets swNote, and AggiornaNota later
 * reads that Tag back to save the text into the matching field. Each note load rebuilds the box's
 * document and context menu, whose bookmark and taxonomy entries insert [#...#] placeholders at
 * the caret.
 */
using BilancioCEE.DataAccess;
using BilancioCEE.Model;
using LibreriaContabilita;
using Main;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Attiva o disattiva il prospetto da compilare e i suoi eventuali figli se
        /// esistenti
        /// </summary>
        internal void AttivaDisattivaProspetto(bool swrichiesto, int id)
        {
            Note = string.Empty;
            // The id here is the profile-prospect row Id, not the prospect's IdProspetto; an
            // unknown id makes the method do nothing beyond clearing Note.
            Profiliniprospetti profiliniprospetto = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.Id == id);
            if (profiliniprospetto != null)
            {
                profiliniprospetto.swRichiesto = swrichiesto;
                // Turning a prospect off clears bridator introduction and comment; Conformita is kept
                // here, unlike in AttivaDisattivaProspetti.
                if (!swrichiesto)
                {
                    profiliniprospetto.Introduzione = string.Empty;
                    profiliniprospetto.Commento = string.Empty;
                }
                // The parent is saved before bridator children are visited, so every level is written
                // even if a deeper call fails.
                provider.AggiornaProfiloNiProspetto(profiliniprospetto);
                // The children are found through prospect-year rows of the profile's own year and
                // balance type whose IdParent is this prospect; each match is mapped back to its
                // profile row by IdProspetto and handled by the same method, so a whole subtree
                // gets the same flag.
                Prospettini prospettoni = ListaProspettiNI.FirstOrDefault(x => x.Id == profiliniprospetto.IdProspetto);
                foreach (Prospettini prospettoiani in ListaProspettiNI.Where(x => x.TipoBilancio == ProfiloNi.TipoBilancioCEE))
                {
                    foreach (Prospettiniesercizio pnie in prospettoiani.ListaProspettiEsercizio.Where(x => x.Esercizio == ProfiloNi.Esercizio && x.IdParent == prospettoni.Id))
                    {
                        AttivaDisattivaProspetto(swrichiesto, ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == pnie.IdProspetto).Id);
                    }
                }
                // This runs inside every recursive call, so a chain three levels deep reloads the
                // profiles and redraws the tree three times.
                ListaProfiliNi = provider.LeggiProfiliNI();
                CaricaTreeViewProfilo(UCBLPR.treeProfiloNiProspetti);
            }
        }
        /// <summary>
        /// Disattivazione del prospetto in caso sia figlio di qualcuno già disattivato (il padre)
        /// </summary>
        private void DisattivaProfilo(int idtassonomiani)
        {
            // Cascades a switch-off to every prospect whose row for the current year has IdParent
            // equal to the given id.
            foreach (Prospettini wprospettoiani in ListaProspettiNI.Where(x => x.TipoBilancio == ProfiloNi.TipoBilancioCEE))
            {
                // Only the first exercise row that matches Esercizio is checked against the parent
                // id.
                Prospettiniesercizio prospettoniesercizio = wprospettoiani.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == Esercizio);
                if (prospettoniesercizio != null && prospettoniesercizio.IdParent == idtassonomiani)
                {
                    Profiliniprospetti profiliniprospetto = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == wprospettoiani.Id);
                    // Rows already switched off are not saved again, but the recursion below still
                    // runs, so grandchildren are reached through a child that was already off.
                    if (profiliniprospetto != null && profiliniprospetto.swRichiesto)
                    {
                        profiliniprospetto.swRichiesto = false;
                        profiliniprospetto.Introduzione = string.Empty;
                        profiliniprospetto.Commento = string.Empty;
                        provider.AggiornaProfiloNiProspetto(profiliniprospetto);
                    }
                    DisattivaProfilo(wprospettoiani.Id.Value);
                }

            }
        }

        internal void ModificaIntroduzione(int idprospetto)
        {
            // The three Modifica methods differ only in the Tag prefix, the label and the field
            // that is loaded; AggiornaNota relies on that prefix when it saves.
            Profiliniprospetti profiliniprospetto = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.Id == idprospetto);
            Prospettini prospettoni = ListaProspettiNI.First(x => x.Id == profiliniprospetto.IdProspetto);
            // Tag holds a one-letter kind plus the row Id, for example "I42" for the introduction
            // of row 42.
            UCBLPR.txtDocumento.Tag = "I" + idprospetto.ToString();
            UCBLPR.txtRigoProfilo.Text = "Introduzione - " + prospettoni.Descrizione.Trim();
            LeggiNota(profiliniprospetto.Introduzione);
            // swNote marks an edit as open; AggiornaNota sets it back to false.
            swNote = true;
            UCBLPR.txtDocumento.Focus();
        }

        internal void ModificaCommento(int idprospetto)
        {
            Profiliniprospetti profiliniprospetto = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.Id == idprospetto);
            Prospettini prospettoni = ListaProspettiNI.First(x => x.Id == profiliniprospetto.IdProspetto);
            // Prefix C selects Commento when the note is saved.
            UCBLPR.txtDocumento.Tag = "C" + idprospetto.ToString();
            UCBLPR.txtRigoProfilo.Text = "Commento - " + prospettoni.Descrizione.Trim();
            LeggiNota(profiliniprospetto.Commento);
            swNote = true;
            UCBLPR.txtDocumento.Focus();
        }

        internal void ModificaConformita(int idprospetto)
        {
            Profiliniprospetti profiliniprospetto = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.Id == idprospetto);
            Prospettini prospettoni = ListaProspettiNI.First(x => x.Id == profiliniprospetto.IdProspetto);
            // Prefix F selects Conformita when the note is saved.
            UCBLPR.txtDocumento.Tag = "F" + idprospetto.ToString();
            UCBLPR.txtRigoProfilo.Text = "Conformità - " + prospettoni.Descrizione.Trim();
            LeggiNota(profiliniprospetto.Conformita);
            swNote = true;
            UCBLPR.txtDocumento.Focus();
        }

        internal void AggiornaNota()
        {

            // Drops the first character and parses the rest, so Tag "C42" gives id 42 and the
            // switch below writes Commento.
            int idprospetto = Convert.ToInt32(UCBLPR.txtDocumento.Tag.ToString()[1..]);
            Profiliniprospetti profiliniprospetto = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.Id == idprospetto);
            // With a prefix other than I, C or F nothing is saved, but Note and swNote are still
            // reset below.
            switch (UCBLPR.txtDocumento.Tag.ToString().Substring(0, 1))
            {
                case "I":
                    profiliniprospetto.Introduzione = ScriviNota();
                    provider.AggiornaProfiloNiProspetto(profiliniprospetto);
                    break;

                case "C":
                    profiliniprospetto.Commento = ScriviNota();
                    provider.AggiornaProfiloNiProspetto(profiliniprospetto);
                    break;

                case "F":
                    profiliniprospetto.Conformita = ScriviNota();
                    provider.AggiornaProfiloNiProspetto(profiliniprospetto);
                    break;
            }
            Note = string.Empty;
            swNote = false;
        }




        private void LeggiNota(string nota)
        {
            // CreaPopup then replaces the whole document and context menu, so every note opens in
            // a fresh empty document before the stored text is inserted.
            UCBLPR.txtDocumento.Document.Blocks.Clear();
            CreaPopup();
            if (!string.IsNullOrEmpty(nota))
            {
                // Takes the caret with forward direction so the text goes into a run at the start
                // of the empty document.
                UCBLPR.txtDocumento.CaretPosition = UCBLPR.txtDocumento.CaretPosition.GetPositionAtOffset(0, LogicalDirection.Forward);
                UCBLPR.txtDocumento.CaretPosition.InsertTextInRun(nota);
            }
        }
        private string ScriviNota()
        {
            // The range spans the whole document and Text returns plain text only, so formatting
            // typed in the box is not stored with the note.
            TextRange tr = new(
             UCBLPR.txtDocumento.Document.ContentStart,
             UCBLPR.txtDocumento.Document.ContentEnd);
            return tr.Text;
        }


        /// <summary>
        /// Importa un profilo di NI
        /// </summary>
        public void ImportaProfilo()
        {
            // Defaults offered by the import dialog: the current profile code and the year before
            // the current one.
            ProfiloImport = ProfiloNi.Codice;
            EsercizioImport = Esercizio - 1;
            WPFBilancioCEEImportProfilo wpfimportaprofilo = new(this);
            // The dialog receives this view model and runs modally; the values it leaves in
            // ProfiloImport and EsercizioImport decide whether anything is imported.
            wpfimportaprofilo.ShowDialog();
            if (!string.IsNullOrEmpty(ProfiloImport) && EsercizioImport != 0)
            {
                // The source must match both code and year; if no profile matches, the current
                // prospects are left untouched.
                Profilini profiliniimporta = ListaProfiliNi.FirstOrDefault(x => x.Codice == ProfiloImport && x.Esercizio == EsercizioImport);
                if (profiliniimporta != null)
                {
                    // Every prospect of the current profile is deleted before copying, so the
                    // import replaces the list rather than merging into it.
                    foreach (Profiliniprospetti profpro in ProfiloNi.ListaProspetti)
                    {
                        provider.CancellaProfiloProspetto(profpro);
                    }
                    ProfiloNi.ListaProspetti = new ObservableCollection<Profiliniprospetti>();
                    foreach (Profiliniprospetti profpro in profiliniimporta.ListaProspetti)
                    {
                        Profiliniprospetti ipropiniprospetto = new();
                        Libreria.GestioneDB.CopiaProprieta(profpro, ipropiniprospetto);
                        // The copy keeps every property of the source row except Id, reset to 0,
                        // and IdProfiloNi, pointed at the current profile, so it belongs to this
                        // profile and not to the source.
                        ipropiniprospetto.Id = 0;
                        ipropiniprospetto.IdProfiloNi = ProfiloNi.Id;
                        provider.AggiornaProfiloNiProspetto(ipropiniprospetto);
                        ProfiloNi.ListaProspetti.Add(ipropiniprospetto);
                    }

                    ListaProfiliNi = provider.LeggiProfiliNI();
                    CaricaTreeViewProfilo(UCBLPR.treeProfiloNiProspetti);
                    MessageBox.Show("Fine importazione", Libreria.InfoGlobali.TitoloMessaggio);
                }
                else
                {
                    MessageBox.Show("Profilo non esistente", Libreria.InfoGlobali.TitoloMessaggio);
                }

            }
        }
        /// <summary>
        /// Attiva o disattiva tutti i prospetti di profilo
        /// </summary>
        public void AttivaDisattivaProspetti(bool attivadisattiva)
        {
            // Acts on every prospect of the profile directly, so no parent-child cascade is
            // needed, and the tree is reloaded once at the end.
            foreach (Profiliniprospetti profiliniprospetto in ProfiloNi.ListaProspetti)
            {
                profiliniprospetto.swRichiesto = attivadisattiva;
                if (!attivadisattiva)
                {
                    profiliniprospetto.Introduzione = string.Empty;
                    profiliniprospetto.Commento = string.Empty;
                    profiliniprospetto.Conformita = string.Empty;
                }
                provider.AggiornaProfiloNiProspetto(profiliniprospetto);
            }

            ListaProfiliNi = provider.LeggiProfiliNI();
            CaricaTreeViewProfilo(UCBLPR.treeProfiloNiProspetti);
            MessageBox.Show("Fine attivazione/disattivazione prospetti", Libreria.InfoGlobali.TitoloMessaggio
);
        }
        /// <summary>
        /// Crea un popmenu su richbox, il document è formato A4
        /// </summary>
        private void CreaPopup()
        {
            // The new document already carries the page size; the context menu is rebuilt from
            // scratch on each call.
            UCBLPR.txtDocumento.Document = CreaReportDocumentoNuovoDocumento();
            UCBLPR.cxm = new ContextMenu();
            // Cut, copy and paste are enabled or disabled each time the menu opens, by CxmOpened.
            UCBLPR.cxm.Opened += CxmOpened;
            UCBLPR.cxmItemCut = new MenuItem
            {
                Header = "Taglia"
            };
            UCBLPR.cxm.Items.Add(UCBLPR.cxmItemCut);
            UCBLPR.cxmItemCut.Click += ClickCut;
            UCBLPR.cxmItemCopy = new MenuItem
            {
                Header = "Copia"
            };
            UCBLPR.cxmItemCopy.Click += ClickCopy;

            UCBLPR.cxm.Items.Add(UCBLPR.cxmItemCopy);
            UCBLPR.cxm.Items.Add(new Separator());
            UCBLPR.cxmItemPaste = new MenuItem
            {
                Header = "Incolla"
            };
            UCBLPR.cxmItemPaste.Click += ClickPaste;
            UCBLPR.cxm.Items.Add(UCBLPR.cxmItemPaste);

            UCBLPR.cxmItemUndo = new MenuItem
            {
                Header = "Annulla"
            };
            UCBLPR.cxmItemUndo.Click += ClickUndo;
            UCBLPR.cxm.Items.Add(UCBLPR.cxmItemUndo);


            UCBLPR.cxmItemRedo = new MenuItem
            {
                Header = "Ripeti"
            };
            UCBLPR.cxmItemRedo.Click += ClickRedo;
            UCBLPR.cxm.Items.Add(UCBLPR.cxmItemRedo);
            UCBLPR.cxm.Items.Add(new Separator());
            MenuItem cxmsegna = new()
            {
                Header = "Segnalibri"
            };
            UCBLPR.cxm.Items.Add(cxmsegna);
            MenuItem it = new();

            // One submenu per bookmark filter, sorted by description, listing the bookmarks of
            // every table linked to that filter.
            foreach (Segnalibrifiltri filtro in ListaSegnalibriFiltri.OrderBy(x => x.Descrizione))
            {
                it = new MenuItem();
                it.Header = filtro.Descrizione;
                foreach (Segnalibrifiltritabelle filtrotab in SegnalibriFiltriTabelle.Where(x => x.IdSegnalibriFiltri == filtro.Id))
                {
                    foreach (Segnalibri segnalibro in ListaSegnalibri.Where(x => x.NomeTabella == filtrotab.NomeTabella))
                    {
                        MenuItem itseg = new();
                        itseg.Header = segnalibro.Codice;
                        itseg.Tag = segnalibro.Codice;
                        itseg.Click += msegna_Click;
                        it.Items.Add(itseg);
                    }
                }
                cxmsegna.Items.Add(it);
            }
            // Bookmarks with an empty table name belong to no filter, so they are grouped under a
            // separate Altri submenu sorted by code.
            if (ListaSegnalibri.Count(x => x.NomeTabella == "") > 0)
            {
                it = new MenuItem();
                it.Header = "Altri";
                foreach (Segnalibri segnalibro in ListaSegnalibri.Where(x => x.NomeTabella == "").OrderBy(x => x.Codice))
                {
                    MenuItem itseg = new();
                    itseg.Header = segnalibro.Codice;
                    itseg.Tag = segnalibro.Codice;
                    itseg.Click += msegna_Click;
                    it.Items.Add(itseg);
                }
                cxmsegna.Items.Add(it);
            }

            // Six taxonomy submenus follow: assets, liabilities and income statement, each for the
            // current period (A) and the previous one (P).
            MenuItem mextassonomiapatrimonialeattivo = CaricaTassonomia("Patrimoniale attivo attuale", "AP", "A");
            cxmsegna.Items.Add(mextassonomiapatrimonialeattivo);

            MenuItem mextassonomiapatrimonialepassivo = CaricaTassonomia("Patrimoniale passivo attuale", "PP", "A");
            cxmsegna.Items.Add(mextassonomiapatrimonialepassivo);

            MenuItem mextassonomiacontoeconomico = CaricaTassonomia("Conto economico attuale", "E", "A");
            cxmsegna.Items.Add(mextassonomiacontoeconomico);

            MenuItem mextassonomiapatrimonialeattivop = CaricaTassonomia("Patrimoniale attivo precedente", "AP", "P");
            cxmsegna.Items.Add(mextassonomiapatrimonialeattivop);

            MenuItem mextassonomiapatrimonialepassivop = CaricaTassonomia("Patrimoniale passivo precedente", "PP", "P");
            cxmsegna.Items.Add(mextassonomiapatrimonialepassivop);

            MenuItem mextassonomiacontoeconomicop = CaricaTassonomia("Conto economico precedente", "E", "P");
            cxmsegna.Items.Add(mextassonomiacontoeconomicop);

            UCBLPR.txtDocumento.ContextMenu = UCBLPR.cxm;
            UCBLPR.txtDocumento.MouseRightButtonDown += MainRichTextBox_MouseRightButtonDown;
            // Repeats the page size of the document created at the start of this method.
            UCBLPR.txtDocumento.Document.PageWidth = 793.5987;
            UCBLPR.txtDocumento.Document.PageHeight = 1122.3987;
        }

        private void MainRichTextBox_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // Stores where the right click happened, relative to the text box, in the control's
            // posizionemouse.
            UCBLPR.posizionemouse = e.GetPosition(UCBLPR.txtDocumento);
        }

        public FlowDocument CreaReportDocumentoNuovoDocumento()
        {
            // Every note document is created with this fixed page width and height.
            FlowDocument fldp = new()
            {
                PageWidth = 793.5987,
                PageHeight = 1122.3987
            };
            return fldp;
        }

        private MenuItem CaricaTassonomia(string header, string tipo, string periodo)
        {
            MenuItem mextassonomiacontoeconomico = new()
            {
                Header = header
            };
            // Only taxonomy lines of the profile's balance type and of the requested kind that
            // have a full code are listed, sorted by description.
            foreach (Tassonomiabilanci wrigatassonomia in ListaTassonomia.Where(x => x.Tassonomia == ProfiloNi.TipoBilancioCEE && x.Tipo == tipo && x.CodiceCompleto != null).OrderBy(x => x.Descrizione))
            {
                MenuItem mextems = new()
                {
                    Header = wrigatassonomia.CodiceCompleto.Trim() + "-" + wrigatassonomia.Descrizione.Trim(),
                    Tag = periodo.Trim() + "-" + wrigatassonomia.CodiceCompleto
                };
                mextems.Click += msegna_Click;
                mextassonomiacontoeconomico.Items.Add(mextems);
            }

            return mextassonomiacontoeconomico;
        }

        private void CxmOpened(object sender, RoutedEventArgs args)
        {
            // Cut and copy are offered only when text is selected, paste only when the clipboard
            // holds text.
            if (UCBLPR.txtDocumento.Selection.IsEmpty)
            {
                UCBLPR.cxmItemCut.IsEnabled = UCBLPR.cxmItemCopy.IsEnabled = false;
            }
            else
            {
                UCBLPR.cxmItemCut.IsEnabled = UCBLPR.cxmItemCopy.IsEnabled = true;
            }
            if (Clipboard.ContainsText()) UCBLPR.cxmItemPaste.IsEnabled = true; else UCBLPR.cxmItemPaste.IsEnabled = false;
        }

        private void ClickPaste(object sender, RoutedEventArgs args)
        {

            UCBLPR.txtDocumento.Paste();
        }

        private void ClickCopy(object sender, RoutedEventArgs args)
        {
            UCBLPR.txtDocumento.Copy();
        }

        private void ClickCut(object sender, RoutedEventArgs args)
        {
            UCBLPR.txtDocumento.Cut();
        }

        private void ClickUndo(object sender, RoutedEventArgs args)
        {
            UCBLPR.txtDocumento.Undo();
        }

        private void ClickRedo(object sender, RoutedEventArgs args)
        {
            UCBLPR.txtDocumento.Redo();
        }

        private void CambiaSelezione(object sender, RoutedEventArgs e)
        {
            TextRange terg = new TextRange(UCBLPR.txtDocumento.Selection.Start, UCBLPR.txtDocumento.Selection.End);
            FontFamily fm = terg.GetPropertyValue(FlowDocument.FontFamilyProperty) as FontFamily;
        }
        private void msegna_Click(object sender, RoutedEventArgs e)
        {
            MenuItem cm = sender as MenuItem;
            // Bookmark items carry only their code in Tag, taxonomy items carry period and code;
            // both become a [#...#] placeholder inserted at the current caret position.
            string testo = "[#" + cm.Tag.ToString() + "#]";
            UCBLPR.txtDocumento.CaretPosition = UCBLPR.txtDocumento.CaretPosition.GetPositionAtOffset(0, LogicalDirection.Forward);
            UCBLPR.txtDocumento.CaretPosition.InsertTextInRun(testo);
        }
    }
}
