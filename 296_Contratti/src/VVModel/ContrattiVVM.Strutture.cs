/*
 * Manages a contract's structures, each a parent holding child selections that carry ordered pay
 * items. CaricaStrutture loads the structures and the standard pay item list. Choosing or creating
 * a structure opens the selections page, where a selection is edited. Saving or deleting a
 * selection reloads the children and selects the first. Inside a selection, a context menu inserts
 * or removes pay items and renumbers Progressivo to keep the sequence without gaps. The changes
 * can be applied to every structure through provider. A new ORDINARIA selection can also be filled
 * from a stored or built-in template. SelezioneCorrente, StrutturaCorrente and
 * ListaSelezioniFiglie are shared by all these steps.
 */
using Contratti.Model;
using Connessioni;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using Libreria;
using Controlli.Command;
using System.Windows;
using Controlli;
using System.Windows.Data;
using System.Collections.ObjectModel;
using System.Windows.Controls;

namespace Contratti.VVModel
{   
    public partial class ContrattiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Filter for the pay item view: a null item is hidden, an empty filter shows everything,
        /// otherwise a case-insensitive substring match on Descrizione.
        /// </summary>
        bool ListaVociPagaFiltroDati(object item)
        {
            Vocipaga x = (Vocipaga)item;
            if (x is null)
                return false;
            if (!string.IsNullOrEmpty(DescrizioneVoceFiltro))
                return x.Descrizione.ToUpper().Contains(DescrizioneVoceFiltro.ToUpper());
            return true;
        }
        internal void CaricaStrutture()
        {
            // Also loads the standard pay items (GetVocipaga with null), which AggiornaSelezioni
            // and AggiungiVoceStandard look codes up in.
            ListaSelezioniPadre = provider.CaricaStrutture(ContrattoCorrente.Id);
            ListaVocipagaStandard = provider.GetVocipaga(null);
        }
        internal void AggiungiStruttura()
        {
            InputBox inp = new InputBox("Imposta la descrizione", TipoTexbox.Stringa, 30);
            if (!inp.ShowDialog())
                return;
            Vocipagaselezioni sel = new Vocipagaselezioni();
            sel.IdContratto = ContrattoCorrente.Id;
            sel.Descrizione = inp.Valore.ToString();
            // The structure is stored before its page opens; if storing fails nothing is opened.
            if (!provider.AggiornaStrutture(sel))
                return;
            ModificaStruttura(sel);
        }
        internal void ModificaStruttura(Vocipagaselezioni item)
        {
            StrutturaCorrente = item;
            // Opening a structure clears any selection left from the previous one before loading
            // its children by Id.
            SelezioneCorrente = null;
            NuovoItem = false;
            ListaSelezioniFiglie = provider.CaricaSelezioni(StrutturaCorrente.Id);
            VediPageSelezioni();
        }
        public void VediPageSelezioni()
        {
            InfoPage.VediPage<UCContrattiSelezioniGestione>(ListaUC, this);
            AggiornaSelezioniCommand = new DelegateCommand(o => AggiornaSelezioni(),
                o => AbilitaAggiornaSelezioniCommand());
            CancellaSelezioniCommand = new DelegateCommand(o => CancellaSelezioni(),
                o => AbilitaCancellaSelezioniCommand());
            // Selections are read-only until AggiungiSelezioni or ModificaSelezione enables
            // editing.
            SelezioneModificabile = false;
        }
        bool AbilitaAggiornaSelezioniCommand()
        {
            if (SelezioneCorrente is null)
                return false;
            // Reset on each evaluation, then set again below only when a clash is found, so the
            // flag always reflects this check.
            SelezioneCorrente.IsDuplicate = false;
            Func<Vocipagaselezioni, bool> fun;
            // Types A and M clash only with another child of the same type and the same non-null
            // Mese, so M with Mese 3 blocks another M 3 but not M 4. Any other type allows just
            // one child of that type. Id != SelezioneCorrente.Id keeps the selection from matching
            // itself.
            if(SelezioneCorrente.Tipo == "A" || SelezioneCorrente.Tipo == "M")
                fun = x => x.Tipo == SelezioneCorrente.Tipo
                    && x.Id != SelezioneCorrente.Id && x.Mese.HasValue && x.Mese == SelezioneCorrente.Mese;
            else
                fun = x => x.Tipo == SelezioneCorrente.Tipo && x.Id != SelezioneCorrente.Id;
            int duplicate = ListaSelezioniFiglie.Where(fun).Count();
            bool valido = SelezioneCorrente.IsValid;
            if (duplicate != 0)
            {
                // A duplicate disables Save even when IsValid is true.
                valido = false;
                SelezioneCorrente.IsDuplicate = true;
            }
            return valido;
        }
        bool AbilitaCancellaSelezioniCommand()
        {
            if (ControlloSelezioniCommand())
                return true;
            return false;
        }
        bool ControlloSelezioniCommand()
        {
            if (SelezioneCorrente is null)
                return false;
            if (SelezioneCorrente.Id == 0)
                return false;
            return true;
        }
        void CancellaSelezioni()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.CancellaSelezioni(SelezioneCorrente))
                return;
            PulisciSelezioni();
        }
        void AggiornaSelezioni()
        {
            // Nothing after this runs if storing the selection fails.
            if (!provider.AggiornaSelezioni(SelezioneCorrente))
                return;
            if (swSalvaComeStandard)
            {
                bool found = false;
                // Every item must appear in the standard pay item list loaded by CaricaStrutture.
                // Finding one that does not stops the check and skips saving as standard.
                foreach (var item in SelezioneCorrente.ListaVoci)
                {
                    Vocipaga x = ListaVocipagaStandard.FirstOrDefault(x => x.Id == item.IdVoce);
                    if(x is null)
                    {
                        found = true;
                        break;
                    }
                }
                if(found)
                    MessageBox.Show("Le voci della struttura standard devono appartenere al contratto standard!",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                else
                    provider.AggiornaStandard(SelezioneCorrente);
            }
            // Runs whether or not the standard save happened.
            PulisciSelezioni();
        }
        void PulisciSelezioni()
        {
            // Reloads the children, drops editing and selects the first child, or none if the list
            // is empty.
            ListaSelezioniFiglie = provider.CaricaSelezioni(StrutturaCorrente.Id);            
            SelezioneCorrente = null;
            SelezioneModificabile = false;
            SelezioneCorrente = ListaSelezioniFiglie.FirstOrDefault();           
        }
        internal void EsciPageSelezioniGestione()
        {
            // Assumes VediPageSelezioni created both commands; it then refreshes the structure
            // list shown after leaving.
            AggiornaSelezioniCommand.Dispose();
            CancellaSelezioniCommand.Dispose();
            CaricaStrutture();
            InfoPage.EsciPage(ListaUC);
        }
        internal void ModificaSelezioni(Vocipagaselezioni item)
        {
            SelezioneCorrente = item;
            VediPageSelezioni();
        }
        internal void AggiungiSelezioni()
        {
            SelezioneModificabile = true;
            SelezioneCorrente = new Vocipagaselezioni();
            SelezioneCorrente.ListaVoci =
                    new ObservableCollection<Vocipagaselezionivoci>();
            SelezioneCorrente.IdContratto = StrutturaCorrente.IdContratto;
            SelezioneCorrente.IdSelezione = StrutturaCorrente.Id;
            // The first selection of a structure is preset as type O, ORDINARIA. Once an O exists,
            // the type is left for the user to set, and the duplicate check then forbids a second
            // O.
            if (ListaSelezioniFiglie.Where(x => x.Tipo == "O").Count() == 0)
            {
                SelezioneCorrente.Tipo = "O";
                SelezioneCorrente.Descrizione = "ORDINARIA";
            }
        }
        internal void ModificaSelezione(Vocipagaselezioni item)
        {
            if (item is null)
                return;
            SelezioneModificabile = true;
            // Editing works on the object returned by Clone, not on the list item. The grid is
            // refreshed from storage only by PulisciSelezioni after a save.
            SelezioneCorrente = item.Clone() as Vocipagaselezioni;
        }
        public ContextMenu CreaPopup()
        {
            // The menu is rebuilt for each call from VoceSelezioneCorrente. The first entry is a
            // label such as "3) 215 " followed by the description, for Progressivo 3 and Codice
            // 215.
            popupMenu.Items.Clear();

            MenuItem m = new MenuItem();
            m.Header = VoceSelezioneCorrente.Progressivo.ToString() + ") "
                + VoceSelezioneCorrente.Codice.ToString() + " "
                + VoceSelezioneCorrente.Descrizione;
            popupMenu.Items.Add(m);

            popupMenu.Items.Add(new Separator());
            // These header texts are matched by the switch in EseguiComandoPopup, so both must
            // change together.
            popupMenu.Items.Add(CreaRigoPopup("Inserisci"));
            popupMenu.Items.Add(CreaRigoPopup("Elimina"));
            popupMenu.Items.Add(CreaRigoPopup("Elimina da tutte"));
            return popupMenu;
        }
        MenuItem CreaRigoPopup(string Content)
        {
            MenuItem item = new MenuItem();
            item.Header = Content;
            item.Click += EseguiComandoPopup;
            
            return item;
        }
        public void EseguiComandoPopup(object sender, RoutedEventArgs e)
        {
            MenuItem mi = (MenuItem)sender;
            short progressivo = 0;
            switch (mi.Header.ToString())
            {
                case "Inserisci":
                    // New items go at the current item's position, pushing it and those after it
                    // down.
                    progressivo = VoceSelezioneCorrente.Progressivo;
                    AggiungiVoceSelezione(progressivo);
                    break;
                case "Elimina":
                    // Items after the removed one are shifted back by one to close the gap:
                    // deleting 3 from 1..5 leaves 1,2,3,4, where the old 4 and 5 became 3 and 4.
                    progressivo = VoceSelezioneCorrente.Progressivo;
                    progressivo++;
                    SelezioneCorrente.ListaVoci.Remove(VoceSelezioneCorrente);
                    SpostaVoceSelezione(progressivo, -1);
                    break;
                case "Elimina da tutte":
                    progressivo = VoceSelezioneCorrente.Progressivo;
                    progressivo++;
                    SelezioneCorrente.ListaVoci.Remove(VoceSelezioneCorrente);
                    SpostaVoceSelezione(progressivo, -1);
                    // Besides the local removal, provider is asked to remove the item from all
                    // structures.
                    provider.EliminaTutteStrutture(SelezioneCorrente, VoceSelezioneCorrente);
                    break;
            }
            popupMenu.IsOpen = false;
        }
        void SpostaVoceSelezione(short progressivo, short passo)
        {
            // Adds passo to every item at or after progressivo; passo is +1 to open a slot and -1
            // to close one.
            var lista = SelezioneCorrente.ListaVoci.Where(x => x.Progressivo >= progressivo);            
            foreach (var item in lista)
            {
                item.Progressivo += passo;
            }
        }
        internal void AggiungiVoceSelezione(short progressivo)
        {
            WPFRicercaVoci w = new WPFRicercaVoci(this);
            // The search dialog works on the contract's pay items through a default collection
            // view created just before it is shown.
            ListaVocipaga = provider.CaricaVocipagaRicerca(ContrattoCorrente.Id);
            ListaVociView = CollectionViewSource.GetDefaultView(ListaVocipaga);
            var ls = w.ShowDialog();
            if (ls is null)
                return;
            foreach (Vocipaga item in ls)
            {
                // An existing item in the target slot is moved down before inserting. Inserting
                // two items at 2 into 1,2,3 gives 1,new,new,4,5, with the old 2 and 3 renumbered.
                if (SelezioneCorrente.ListaVoci.Count != 0)
                    if(SelezioneCorrente.ListaVoci.Count >= progressivo)
                        if (SelezioneCorrente.ListaVoci[progressivo - 1] != null)
                            SpostaVoceSelezione(progressivo, 1);
                Vocipagaselezionivoci sel = new Vocipagaselezionivoci();
                sel.IdSelezione = SelezioneCorrente.Id;
                sel.Progressivo = progressivo;
                sel.IdVoce = item.Id;
                sel.Codice = item.Codice;
                sel.Descrizione = item.Descrizione;
                // Items with no IdContratto are marked as standard ones.
                if (item.IdContratto is null)
                    sel.swStandard = true;
                else
                    sel.swStandard = false;
                SelezioneCorrente.ListaVoci.Insert(progressivo - 1, sel);
                // The next chosen item goes right after this one, so a multi-selection keeps its
                // order.
                progressivo++;
                if (swApplicaTutte)
                    provider.ApplicaTutteStrutture(SelezioneCorrente, sel);
            }
        }
        bool ListaVociViewFiltro(object item)
        {
            Vocipaga x = (Vocipaga)item;
            // Unlike ListaVociPagaFiltroDati, a null FiltroVoci hides every item. An empty string
            // shows all, since Contains of an empty string is true.
            if (x is null || FiltroVoci == null)
                return false;
            return x.Descrizione.ToUpper().Contains(FiltroVoci.ToUpper());
        }
        internal Vocipaga CercaCodiceSelezione()
        {
            // Looks up CodiceVoceSelezione in ListaVocipaga; the code must match exactly one pay
            // item, otherwise an error is shown and null is returned.
            ObservableCollection<Vocipaga> item = new
             ObservableCollection<Vocipaga>(
                 (ListaVocipaga.Where(o => o.Codice == CodiceVoceSelezione)));
            if (item.Count() > 1)
            {
                MessageBox.Show("Codice non univoco!", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);
                return null;
            }
            if (item.Count() == 0)
            {
                MessageBox.Show("Codice inesistente!", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);
                return null;
            }
            return item.First();
        }
        /// <summary>
        /// Only allowed while the structure has no type O selection. The chosen template fills a
        /// new ORDINARIA selection with clones of bridator items.
        /// </summary>
        internal void ScegliSelezioneStandard()
        {
            if (ListaSelezioniFiglie.Where(x => x.Tipo == "O").Count() != 0)
                return;
            InputBox inp = new InputBox("Imposta il tipo (O/G/M)", TipoTexbox.Stringa, 1);
            if (!inp.ShowDialog())
                return;
            // Input is upper-cased, so o, g and m are accepted; anything else shows an error and
            // stops.
            string tipo = inp.Valore.ToString().ToUpper();
            string display = string.Empty;
            switch (tipo)
            {
                case "O":
                    display = "Oraria";
                    break;
                case "G":
                    display = "Giornaliera";
                    break;
                case "M":
                    display = "Mensile";
                    break;
            }
            if (tipo != "O" && tipo != "G" && tipo != "M")
            {
                MessageBox.Show("Tipo struttura standard errato", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A template stored by provider for the type takes priority. Only when none exists is
            // one built from a fixed code list for O, G or M.
            var standard = provider.CercaSelezioneStandard(tipo);
            if (standard is null)
            {
                standard = new Vocipagaselezioni();
                standard.ListaVoci = new ObservableCollection<Vocipagaselezionivoci>();
                switch (tipo)
                {
                    case "O":
                        AggiungiVoceStandard(standard, 1, 100);
                        AggiungiVoceStandard(standard, 2, 111);
                        AggiungiVoceStandard(standard, 3, 215);
                        AggiungiVoceStandard(standard, 4, 121);
                        AggiungiVoceStandard(standard, 5, 126);
                        AggiungiVoceStandard(standard, 6, 145);
                        AggiungiVoceStandard(standard, 7, 154);
                        AggiungiVoceStandard(standard, 8, 152);
                        AggiungiVoceStandard(standard, 9, 155);
                        AggiungiVoceStandard(standard, 10, 171);
                        AggiungiVoceStandard(standard, 11, 172);
                        AggiungiVoceStandard(standard, 12, 173);
                        break;
                    case "G":
                        AggiungiVoceStandard(standard, 1, 200);
                        AggiungiVoceStandard(standard, 2, 211);
                        AggiungiVoceStandard(standard, 3, 215);
                        AggiungiVoceStandard(standard, 4, 221);
                        AggiungiVoceStandard(standard, 5, 126);
                        AggiungiVoceStandard(standard, 6, 145);
                        AggiungiVoceStandard(standard, 7, 154);
                        AggiungiVoceStandard(standard, 8, 152);
                        AggiungiVoceStandard(standard, 9, 155);
                        AggiungiVoceStandard(standard, 10, 171);
                        AggiungiVoceStandard(standard, 11, 172);
                        AggiungiVoceStandard(standard, 12, 173);
                        break;
                    case "M":
                        AggiungiVoceStandard(standard, 1, 300);
                        AggiungiVoceStandard(standard, 2, 215);
                        AggiungiVoceStandard(standard, 3, 123);
                        AggiungiVoceStandard(standard, 4, 128);
                        AggiungiVoceStandard(standard, 5, 281);
                        AggiungiVoceStandard(standard, 6, 241);
                        AggiungiVoceStandard(standard, 7, 154);
                        AggiungiVoceStandard(standard, 8, 152);
                        AggiungiVoceStandard(standard, 9, 155);
                        AggiungiVoceStandard(standard, 10, 171);
                        AggiungiVoceStandard(standard, 11, 172);
                        AggiungiVoceStandard(standard, 12, 173);
                        break;
                }
            }
            // Whatever template type was chosen, the new selection is always type O, ORDINARIA,
            // linked to the current structure. It stays unsaved until AggiornaSelezioni.
            SelezioneCorrente = new Vocipagaselezioni();
            SelezioneCorrente.ListaVoci =
                   new ObservableCollection<Vocipagaselezionivoci>();
            SelezioneCorrente.IdContratto = StrutturaCorrente.IdContratto;
            SelezioneCorrente.IdSelezione = StrutturaCorrente.Id;
            SelezioneCorrente.Tipo = "O";
            SelezioneCorrente.Descrizione = "ORDINARIA";
            foreach (Vocipagaselezionivoci item in standard.ListaVoci)
            {
                Vocipagaselezionivoci newvoce = item.Clone() as Vocipagaselezionivoci;
                SelezioneCorrente.ListaVoci.Add(newvoce);
            }
        }
        void AggiungiVoceStandard(Vocipagaselezioni selezionestandard,
            short progressivo, int codice)
        {
            // A code missing from the standard list adds nothing and leaves a gap in the
            // numbering: if the code for position 4 is absent, the template runs 1,2,3,5 and
            // onward.
            Vocipaga voce = ListaVocipagaStandard.FirstOrDefault(x => x.Codice == codice);
            if (voce != null)
            {
                Vocipagaselezionivoci standard = new Vocipagaselezionivoci();
                standard.Progressivo = progressivo;
                standard.IdVoce = voce.Id;
                standard.Codice = voce.Codice;
                standard.Descrizione = voce.Descrizione;
                selezionestandard.ListaVoci.Add(standard);
            }
        }
        internal void ModificaDescrizioneStruttura()
        {
            InputBox inp = new InputBox("Imposta la descrizione", TipoTexbox.Stringa, 30);
            // The box starts with the current description; cancelling leaves it unchanged, while
            // confirming stores it at once.
            inp.Valore = StrutturaCorrente.Descrizione;
            if (!inp.ShowDialog())
                return;
            StrutturaCorrente.Descrizione = inp.Valore.ToString();
            provider.AggiornaStrutture(StrutturaCorrente);
        }
        internal void CancellaStruttura()
        {
            // Default No; a failed delete keeps the page open with an error, and only success
            // leaves the page.
            if (MessageBox.Show("Confermi la cancellazione dell'intera struttura?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.CancellaStruttura(StrutturaCorrente))
            {
                MessageBox.Show("Impossibile cancellare la struttura", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
                EsciPageSelezioniGestione();
        }
        internal void DuplicaStruttura()
        {
            InputBox inp = new InputBox("Imposta la descrizione", TipoTexbox.Stringa, 30);
            // Cancelling, a null value or an empty description stops before any duplication.
            if (!inp.ShowDialog() || inp.Valore is null || string.IsNullOrEmpty(inp.ValoreStringa))
                return;
            provider.DuplicaStrutture(StrutturaCorrente.Id, inp.ValoreStringa);
            EsciPageSelezioniGestione();
        }
        internal void DuplicaStrutturaParziale()
        {
            if (MessageBox.Show("Confermi la duplicazione della selezione di voci corrente alle altre strutture del contratto?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The current selection is stored first, so the copy made for the contract's other
            // structures starts from the saved state.
            provider.AggiornaSelezioni(SelezioneCorrente);
            provider.DuplicaStrutturaParziale(SelezioneCorrente);
            EsciPageSelezioniGestione();
        }
    }
}
