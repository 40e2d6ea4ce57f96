/*
 * Edits the current article's discount-category rows, one row at a time. A row is placed in
 * ItemCategoriaScontoCorrente, checked by the enable methods of the save and delete commands, and
 * saved or deleted through the provider. It is then merged back into
 * ItemCorrente.ListaCategorieScontiArticoli. swCategorieScontiArticoli is raised when a row is
 * added or opened for editing and lowered when editing ends. AggiungiCategoriaSconto or
 * ModificaCategoriaSconto must run before AggiornaCategoriaSconto or CancellaCategoriaSconto,
 * which pass ItemCategoriaScontoCorrente straight to the provider.
 */
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Linq;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM
    {
        // ***** FUNZIONAMENTO CATEGORIE SCONTI
        private Model.Articolicategoriasconti itemcategoriascontocorrente;
        private bool swcategoriescontiarticoli;
        /// <summary>
        /// View whose cmbScontoProdotto receives focus when a new row is started; it must be set
        /// before AggiungiCategoriaSconto runs.
        /// </summary>
        public UCArticoliCategorieSconti UCC;
        public Controlli.Command.DelegateCommand AggiornaCategoriaScontoCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaCategoriaScontoCommand { get; private set; }

        /// <summary>
        /// Row being edited. ModificaCategoriaSconto sets it from item.Clone(), and the list
        /// changes only through LeggiCategoriaSconto after a successful save or delete.
        /// </summary>
        public Model.Articolicategoriasconti ItemCategoriaScontoCorrente
        {
            get => itemcategoriascontocorrente;
            set
            {
                itemcategoriascontocorrente = value;
                OnPropertyChanged("ItemCategoriaScontoCorrente");
            }
        }

        /// <summary>
        /// True while a row is being added or edited. AggiungiCategoriaSconto and
        /// ModificaCategoriaSconto set it; AnnullaCategoriaSconto and LeggiCategoriaSconto clear
        /// it.
        /// </summary>
        public bool swCategorieScontiArticoli
        {
            get => swcategoriescontiarticoli;
            set
            {
                swcategoriescontiarticoli = value;
                OnPropertyChanged("swCategorieScontiArticoli");
            }
        }

        /// <summary>
        /// Decides whether saving is allowed, writing IsValid and IsDuplicate on the edited row as
        /// it goes. A row is valid only with a non-empty Destinazione and a set
        /// IdCategoriaScontoProdotto. It is a duplicate when another row (different Id) has the
        /// same category and Destinazione. Example: a new row with Id 0 and category 5, whose
        /// Destinazione row 12 already has with category 5, gets IsDuplicate true and returns
        /// false.
        /// </summary>
        private bool AbilitaAggiornaCategoriaScontoCommand()
        {
            bool result = false;

            if (ItemCategoriaScontoCorrente != null && ItemCategoriaScontoCorrente != null)
            {
                // Starts valid; each required-field check below that fails sets it back to false.
                ItemCategoriaScontoCorrente.IsValid = true;
                string req = "Campo obbligatorio";
                string Errorevalidazione = null;

                if ((string.IsNullOrEmpty(ItemCategoriaScontoCorrente.Destinazione)))
                {
                    ItemCategoriaScontoCorrente.IsValid = false;
                    Errorevalidazione = req;
                }

                if (ItemCategoriaScontoCorrente.IdCategoriaScontoProdotto == null)
                {
                    ItemCategoriaScontoCorrente.IsValid = false;
                    Errorevalidazione = req;
                }                

                // Reset on every call, so a flag from an earlier check does not remain after the
                // row is corrected.
                ItemCategoriaScontoCorrente.IsDuplicate = false;
                int contaDuplicati = 0;

                // Duplicates are counted only when at least one key is set and the article's list
                // exists; otherwise contaDuplicati stays 0.
                if (ItemCategoriaScontoCorrente.IdCategoriaScontoProdotto != null | !string.IsNullOrEmpty(ItemCategoriaScontoCorrente.Destinazione))
                    if (ItemCorrente.ListaCategorieScontiArticoli != null)
                        contaDuplicati = ItemCorrente.ListaCategorieScontiArticoli.Where(x => (x.Id != ItemCategoriaScontoCorrente.Id) & (x.IdCategoriaScontoProdotto == ItemCategoriaScontoCorrente.IdCategoriaScontoProdotto) & (x.Destinazione == ItemCategoriaScontoCorrente.Destinazione)).Count();

                result = ItemCategoriaScontoCorrente.IsValid;

                // A duplicate blocks saving even when every required field is filled.
                if (contaDuplicati != 0)
                {
                    result = false;
                    ItemCategoriaScontoCorrente.IsDuplicate = true;
                }
            }

            return result;
        }

        /// <summary>
        /// Deletion is allowed only for a stored row, recognised by a non-zero Id; a new row with
        /// Id 0 cannot be deleted.
        /// </summary>
        private bool AbilitaCancellaCategoriaScontoCommand()
        {
            bool result = false;

            if (ItemCategoriaScontoCorrente != null && ItemCategoriaScontoCorrente != null)
            {
                if (ItemCategoriaScontoCorrente.Id == 0)
                    result = false;
                else
                    result = true;
            }

            return result;
        }

        /// <summary>
        /// Starts a new row tied to the current article through IdArticolo; ItemCorrente and UCC
        /// must not be null here.
        /// </summary>
        public void AggiungiCategoriaSconto()
        {
            ItemCategoriaScontoCorrente = new Model.Articolicategoriasconti();
            ItemCategoriaScontoCorrente.IdArticolo = ItemCorrente.Id;
            swCategorieScontiArticoli = true;
            UCC.cmbScontoProdotto.Focus();
        }

        /// <summary>
        /// Ends editing without calling the provider or changing the list.
        /// </summary>
        public void AnnullaCategoriaSconto()
        {
            ItemCategoriaScontoCorrente = new Model.Articolicategoriasconti();
            swCategorieScontiArticoli = false;
        }

        /// <summary>
        /// When the save fails, the edit stays open and the list is unchanged; on success the saved
        /// row is merged into the list.
        /// </summary>
        public void AggiornaCategoriaSconto()
        {
            if (!provider.AggiornaCategoriaSconto(ItemCategoriaScontoCorrente))
                return;

            LeggiCategoriaSconto("A");
        }

        /// <summary>
        /// The row in the list is replaced only after a successful save, through
        /// LeggiCategoriaSconto.
        /// </summary>
        public void ModificaCategoriaSconto(Articoli.Model.Articolicategoriasconti item)
        {
            ItemCategoriaScontoCorrente = new Model.Articolicategoriasconti();
            ItemCategoriaScontoCorrente = item.Clone() as Model.Articolicategoriasconti;
            swCategorieScontiArticoli = true;
        }

        /// <summary>
        /// With "A" the edited row replaces bridator old copy or is added; with any other value it is
        /// only removed. Editing is then reset.
        /// </summary>
        private void LeggiCategoriaSconto(string tipo)
        {
            // Finds the list copy by Id; when nothing matches, nothing is removed and with "A" the
            // row is simply appended.
            Model.Articolicategoriasconti aCategoriaSconto = ItemCorrente.ListaCategorieScontiArticoli.FirstOrDefault(x => x.Id == ItemCategoriaScontoCorrente.Id);
            if (aCategoriaSconto != null)
                ItemCorrente.ListaCategorieScontiArticoli.Remove(aCategoriaSconto);

            if (tipo == "A")
                ItemCorrente.ListaCategorieScontiArticoli.Add(ItemCategoriaScontoCorrente);

            // A fresh empty row takes the place of the edited one, so later changes on screen do
            // not reach the row just added to the list.
            ItemCategoriaScontoCorrente = new Model.Articolicategoriasconti();
            swCategorieScontiArticoli = false;
        }

        public void CancellaCategoriaSconto()
        {
            // Answering No leaves both the row and the list untouched.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question) == System.Windows.MessageBoxResult.No)
                return;

            if (!provider.CancellaCategoriaSconto(ItemCategoriaScontoCorrente))
                return;

            LeggiCategoriaSconto("C");
        }
    }
}
