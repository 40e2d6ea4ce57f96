/*
 * Manages the notes (note integrative) of the current balance sheet, in two modes picked by
 * TipoProspettoNi. In "P" mode it edits the rows of a table (ListaProspettoNI); otherwise it edits
 * one free-text note whose document Tag holds the note kind and the table id. ModificaProspettoNI
 * opens a table and finds or creates its per-balance record; the row methods then edit
 * ProspettoCorrente while swProspetto is set. Every save goes through provider, and afterwards the
 * record's ListaValori is rebuilt from ListaProspettoNI so the two stay in step.
 */
using Controlli;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Documents;
using Libreria;
using BilancioCEE.Model;
using Main;
using System.Windows.Controls;
using BilancioCEE.DataAccess;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Opens table idprospetto for the current balance. It first looks for the balance's own
        /// record of that table. If there is none, it creates one, saves it and adds it to the
        /// balance before anything is shown. It then loads the table's definition.
        /// </summary>
        internal void ModificaProspettoNI(int idprospetto)
        {
            // BilancioCorrente.ListaProspettiNI holds per-balance records keyed by IdProspetto.
            // The view model's own ListaProspettiNI holds the table definitions keyed by Id.
            var prospettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == idprospetto);
            if (prospettoni == null)
            {
                prospettoni = new Ceebilancioni();
                prospettoni.IdCeeBilancio=BilancioCorrente.Id;  
                prospettoni.IdProspetto= idprospetto;
                // A new record starts with an empty row collection, so LeggiProspetto and the row
                // methods never meet a null ListaValori.
                prospettoni.ListaValori = new ObservableCollection<Ceebilancionivalori>();
                provider.AggiornaNiProspetto(prospettoni);
                BilancioCorrente.ListaProspettiNI.Add(prospettoni);
            }
            // Only when the definition is found does the view switch to table mode. If it is
            // missing, the record may still have been created, but nothing is shown and
            // TipoProspettoNi and IdProspettoNI keep their previous values.
            var prospetto = ListaProspettiNI.FirstOrDefault(x => x.Id == prospettoni.IdProspetto);
            if (prospetto != null)
            {
                // The "##0" format prints the table number without padding, e.g. 7 gives
                // "Prospetto - 7-" followed by the trimmed description.
                UCBLNI.txtRigoProfilo.Text = "Prospetto - " + prospetto.NumeroProspetto.ToString("##0") + "-" + prospetto.Descrizione.Trim();
                TipoProspettoNi = "P";
                // IdProspettoNI stores the record's Id, not the table number. The row methods use
                // it to find the record again.
                IdProspettoNI = prospettoni.Id;
                LeggiProspetto(prospettoni, prospetto);
            }
        }
        /// <summary>
        /// Shows a free-text note in a new document control, which replaces whatever the note grid
        /// held. The tag is stored on the editor so that the save and delete methods can tell which
        /// note and table it belongs to.
        /// </summary>
        private void LeggiNotaNI(string nota,string tag)
        {
            UCBilancioCEEDocumenti ucdoc;
            ucdoc = new UCBilancioCEEDocumenti(this);
            // An empty or null note leaves the editor blank instead of inserting an empty run.
            if (!string.IsNullOrEmpty(nota        ))
            {
                // The caret is moved to the document start, so the text goes in as the first run.
                ucdoc.txtDocumento.CaretPosition = ucdoc.txtDocumento.CaretPosition.GetPositionAtOffset(0, LogicalDirection.Forward);
                ucdoc.txtDocumento.CaretPosition.InsertTextInRun(nota);
            }
            
            ucdoc.txtDocumento.Tag = tag;
            if (UCBLNI.grdNi != null) UCBLNI.grdNi.Children.Clear();
            UCBLNI.grdNi.Children.Add(ucdoc);
            // swNote marks that a note editor is open; AggiornaNotaNI clears it again.
            swNote = true;

            ucdoc.Focus();
        }
        /// <summary>
        /// Saves whatever is being edited. In note mode it writes the editor's plain text into one
        /// field of the table's record. In table mode it saves every row of the open table as it
        /// stands.
        /// </summary>
        internal void AggiornaNotaNI()
        {
            if (TipoProspettoNi != "P")
            {
                // The Tag has the form letter plus table number. For example, "C12" gives
                // idprospetto 12 and selects the Commento field of table 12's record.
                int idprospetto = Convert.ToInt32(UCBLDO.txtDocumento.Tag.ToString().Substring(1));
                var prospettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == idprospetto);
                // Only "I", "C" and "F" lead to a save. Any other first letter leaves the record
                // unchanged, and only the note state below is reset.
                switch (UCBLDO.txtDocumento.Tag.ToString().Substring(0, 1))
                {
                    case "I":
                        prospettoni.Introduzione = ScriviNotaNi();
                        provider.AggiornaNiProspetto(prospettoni);
                        break;
                    case "C":
                        prospettoni.Commento = ScriviNotaNi();
                        provider.AggiornaNiProspetto(prospettoni);
                        break;
                    case "F":
                        prospettoni.Conformita = ScriviNotaNi();
                        provider.AggiornaNiProspetto(prospettoni);
                        break;
                }
            }
            else
            {
                // Table mode saves every row, not just ProspettoCorrente. This writes back edits
                // made directly in the rows' bound fields.
                foreach (Ceebilancionivalori prospettoni in ListaProspettoNI)
                {
                    provider.AggiornaNiValori(prospettoni);
                }
            }
            Note = string.Empty;
            swNote = false;
        }

        internal void CancellaNotaNI()
        {
            // The dialog defaults to No, so a stray Enter keeps the data.
            if (MessageBox.Show("Confermi la cancellazione ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (TipoProspettoNi != "P")
            {
                int idprospetto = Convert.ToInt32(UCBLDO.txtDocumento.Tag.ToString().Substring(1));
                var prospettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == idprospetto);
                // The full tag is kept so that the emptied note can be reopened below with the
                // same kind and table.
                string swp = UCBLDO.txtDocumento.Tag.ToString();
                switch (UCBLDO.txtDocumento.Tag.ToString().Substring(0, 1))
                {
                    case "I":
                        prospettoni.Introduzione = string.Empty;
                        provider.AggiornaNiProspetto(prospettoni);
                        break;
                    case "C":
                        prospettoni.Commento = string.Empty;
                        provider.AggiornaNiProspetto(prospettoni);
                        break;
                    case "F":
                        prospettoni.Conformita = string.Empty;
                        provider.AggiornaNiProspetto(prospettoni);
                        break;
                }

                // The note view is rebuilt empty with the same tag, so a later save still targets
                // the same field.
                LeggiNotaNI(string.Empty, swp);
            }
            else
            {
                // Clearing a table blanks Descrizione01–10 and Valore01–10 of every row and saves
                // each one. The rows themselves stay, and fields numbered above 10 are not touched
                // here.
                foreach (Ceebilancionivalori cv in ListaProspettoNI)
                {
                    cv.Descrizione01 = string.Empty;
                    cv.Descrizione02 = string.Empty;
                    cv.Descrizione03 = string.Empty;
                    cv.Descrizione04 = string.Empty;
                    cv.Descrizione05 = string.Empty;
                    cv.Descrizione06 = string.Empty;
                    cv.Descrizione07 = string.Empty;
                    cv.Descrizione08 = string.Empty;
                    cv.Descrizione09 = string.Empty;
                    cv.Descrizione10 = string.Empty;
                    cv.Valore01 = null;
                    cv.Valore02 = null;
                    cv.Valore03 = null;
                    cv.Valore04 = null;
                    cv.Valore05 = null;
                    cv.Valore06 = null;
                    cv.Valore07 = null;
                    cv.Valore08 = null;
                    cv.Valore09 = null;
                    cv.Valore10 = null;
                    provider.AggiornaNiValori(cv );
                }
                // The record is found again through the first row's IdCeeBilancioNI, so this
                // branch expects the table to hold at least one row.
                var prospettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.Id   == ListaProspettoNI.First().IdCeeBilancioNI);
                
                // First is used here instead of FirstOrDefault, so the table definition must exist
                // for the reload to happen.
                var prospetto = ListaProspettiNI.First(x => x.Id  == prospettoni.IdProspetto);
                LeggiProspetto(prospettoni, prospetto);
            }
        }

        /// <summary>
        /// Returns the whole editor content as plain text, so any formatting in the document is not
        /// stored.
        /// </summary>
        private string ScriviNotaNi()
        {
            TextRange txtRange = new TextRange(UCBLDO.txtDocumento.Document.ContentStart, UCBLDO.txtDocumento .Document.ContentEnd);
            return txtRange.Text;
        }


        // prospetti note integrative
        internal void NuovoProspetto()
        {
            // A new row gets the next order number after the last row in the list, not after the
            // highest one. For example, rows ordered 1, 2, 5 give 6, and an empty table gives 1.
            ProspettoCorrente = new Ceebilancionivalori();
            if (ListaProspettoNI.Count() == 0) ProspettoCorrente.Ordine = 1; else
            ProspettoCorrente.Ordine = ListaProspettoNI.Last().Ordine + 1;
            // The row is linked to the open record through IdProspettoNI and added to the list at
            // once. It is saved only when AggiornaProspetto runs.
            ProspettoCorrente.IdCeeBilancioNI = IdProspettoNI;
            swProspetto = true;
            ListaProspettoNI.Add(ProspettoCorrente);
        }
        /// <summary>
        /// Validates, computes totals for ProspettoCorrente and saves it. This only runs while a
        /// row is being edited.
        /// </summary>
        internal void AggiornaProspetto()
        {
            if (!swProspetto) return;
            var prospettonia  = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.Id   == IdProspettoNI);
            var prospetto  = ListaProspettiNI.FirstOrDefault(x => x.Id  == prospettonia.IdProspetto);
            // A name in Descrizione01 is required for every table except numbers 10 and 45. A
            // failed check returns with the row still in edit mode, so the user can fix it and
            // save again.
            if (string.IsNullOrEmpty(ProspettoCorrente.Descrizione01) && prospetto.NumeroProspetto != 10 && prospetto.NumeroProspetto != 45)
            {
                MessageBox.Show("Impostare la denominazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Tables 6 and 7 also require Descrizione02, the city or state.
            if (string.IsNullOrEmpty(ProspettoCorrente.Descrizione02) && (prospetto.NumeroProspetto == 6 || prospetto.NumeroProspetto == 7))
            {
                MessageBox.Show("Impostare Citta o stato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Some tables have a total column, built from the columns before it: table 9 gives
            // Valore05 from 01–04, table 24 gives Valore08 from 01–07, table 40 gives Valore15
            // from 01–14, table 82 gives Valore09 from 01–08, and table 90 gives Valore16 from
            // 01–15.
            switch (prospetto.NumeroProspetto )
            {
                case 9:
                    // Each total is reset to null before it is accumulated, so a value computed at
                    // an earlier save is not counted again.
                    ProspettoCorrente.Valore05 = null;
                    ProspettoCorrente.Valore05 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore05, ProspettoCorrente.Valore01);
                    ProspettoCorrente.Valore05 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore05, ProspettoCorrente.Valore02);
                    ProspettoCorrente.Valore05 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore05, ProspettoCorrente.Valore03);
                    ProspettoCorrente.Valore05 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore05, ProspettoCorrente.Valore04);
                    break;
                case 24:
                    ProspettoCorrente.Valore08 = null;
                    ProspettoCorrente.Valore08 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore08, ProspettoCorrente.Valore01);
                    ProspettoCorrente.Valore08 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore08, ProspettoCorrente.Valore02);
                    ProspettoCorrente.Valore08 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore08, ProspettoCorrente.Valore03);
                    ProspettoCorrente.Valore08 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore08, ProspettoCorrente.Valore04);
                    ProspettoCorrente.Valore08 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore08, ProspettoCorrente.Valore05);
                    ProspettoCorrente.Valore08 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore08, ProspettoCorrente.Valore06);
                    ProspettoCorrente.Valore08 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore08, ProspettoCorrente.Valore07);
                    break;
                case 40:
                    ProspettoCorrente.Valore15 = null;
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore01);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore02);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore03);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore04);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore05);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore06);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore07);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore08);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore09);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore10);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore11);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore12);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore13);
                    ProspettoCorrente.Valore15 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore15, ProspettoCorrente.Valore14);
                    break;
                case 82:
                    ProspettoCorrente.Valore09 = null;
                    ProspettoCorrente.Valore09 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore09, ProspettoCorrente.Valore01);
                    ProspettoCorrente.Valore09 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore09, ProspettoCorrente.Valore02);
                    ProspettoCorrente.Valore09 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore09, ProspettoCorrente.Valore03);
                    ProspettoCorrente.Valore09 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore09, ProspettoCorrente.Valore04);
                    ProspettoCorrente.Valore09 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore09, ProspettoCorrente.Valore05);
                    ProspettoCorrente.Valore09 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore09, ProspettoCorrente.Valore06);
                    ProspettoCorrente.Valore09 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore09, ProspettoCorrente.Valore07);
                    ProspettoCorrente.Valore09 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore09, ProspettoCorrente.Valore08);
                    break;
                case 90:
                    ProspettoCorrente.Valore16 = null;
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore01);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore02);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore03);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore04);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore05);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore06);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore07);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore08);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore09);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore10);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore11);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore12);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore13);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore14);
                    ProspettoCorrente.Valore16 = FunzioniNumeriche.AggiungiValore(ProspettoCorrente.Valore16, ProspettoCorrente.Valore15);
                    break;
            }
            // These two calculations run for every table, after the totals and before the save, so
            // they see the totals just computed and what they change is stored.
            CalcoloProspetto062();
            CalcoloProspetto063();
            provider.AggiornaNiValori(ProspettoCorrente);
            swProspetto = false;
            // After the save, ProspettoCorrente is replaced by an empty row, so the next edit does
            // not change the saved row.
            ProspettoCorrente = new Ceebilancionivalori();
            // The record's row collection is rebuilt from the displayed list, so both hold the
            // same rows, including ones added by NuovoProspetto.
            prospettonia .ListaValori = new ObservableCollection<Ceebilancionivalori>(ListaProspettoNI);

        }
        /// <summary>
        /// Puts a row into edit mode. The row is taken from the open record's ListaValori by Id, so
        /// the argument must be a row of that record with a matching Id.
        /// </summary>
        public void ModificaProspetto(Ceebilancionivalori prospetto)
        {
            var prospettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.Id == IdProspettoNI  );
            ProspettoCorrente = prospettoni.ListaValori.First( x => x.Id == prospetto.Id );
            swProspetto = true;
        
        }
        /// <summary>
        /// Deletes the row being edited after confirmation. Nothing happens when no row is in edit
        /// mode or when the row's Id is 0.
        /// </summary>
        public void CancellaProspetto()
        {
            if (!swProspetto) return;
            if (ProspettoCorrente.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) ==
             MessageBoxResult.Yes )
            {
                // The row is deleted through provider first and then removed from the displayed
                // list. The record's collection is then rebuilt from that list, as
                // AggiornaProspetto does.
                provider.CancellaNiValori(ProspettoCorrente);
                ListaProspettoNI.Remove (ProspettoCorrente  );
                var prospettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.Id == IdProspettoNI);
                prospettoni.ListaValori = new ObservableCollection<Ceebilancionivalori>(ListaProspettoNI);
                swProspetto = false;
                // Edit mode ends only when the user confirms. If the answer is No, the row stays
                // selected for editing.
                ProspettoCorrente = new Ceebilancionivalori();
            }
        }
    }
}
