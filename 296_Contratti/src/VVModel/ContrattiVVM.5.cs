/*
 * Keeps the edit screens for one contract (ContrattoCorrente): minimum values, seniority steps and
 * surcharges, pay amounts, apprenticeship records with their start dates and seniority rows, and
 * pay items with their calculation rows. Data is read and written through `provider`, and each
 * area is usually reloaded after a write so the bound collections match the stored state. Edit
 * pages are pushed onto ListaUC by InfoPage.VediPage. Several Vedi methods create DelegateCommands
 * whose can-execute methods check the current item, and the matching Esci method disposes those
 * commands, reloads the list and pops the page. The current-item properties
 * (ApprendistatoCorrente, VocepagaCorrente and so on) are the shared state that these commands and
 * methods read.
 */
using Contratti.Model;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Xml.Linq;
using Controlli;
using Controlli.Command;
using Libreria;
using System.Windows.Data;
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using System;

namespace Contratti.VVModel
{
    public partial class ContrattiVVM : INotifyPropertyChanged
    {
        #region Minimi
        /// <summary>
        /// Saves the minimum values typed into the generated column controls, then leaves the page
        /// and reloads the screen.
        /// </summary>
        internal void AggiornaElemento()
        {

            // First throws InvalidOperationException when no column definition has IdElemento
            // equal to ElementoId.
            ColonneMinimi col = ListaColonneMinimi.First(x => x.IdElemento == ElementoId);
            // A column that requires a province blocks the whole save when none is chosen, so no
            // value is written.
            if (col.swProvincia && ProvinciaElemento.IsNullOrZero())
            {
                MessageBox.Show("Impostare la provincia", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Values are collected from the generated column controls. Each bound TextBox carries
            // bridator Minimo as DataItem, and controls without a Minimo binding are skipped.
            foreach (var z in stackelemento.Children)
            {
                if (z is UCContrattiLivelliGestioneMinimiColonna)
                {
                    foreach (var t in ((UCContrattiLivelliGestioneMinimiColonna)z).stackValori.Children)
                    {
                        if (t is TextBox)
                        {
                            if (((TextBox)t).GetBindingExpression(TextBox.TextProperty) != null)
                            {
                                Minimo y = ((TextBox)t).GetBindingExpression(TextBox.TextProperty).DataItem as Minimo;
                                if (y != null)
                                {
                                    // The company id is stamped only on columns flagged as
                                    // per-company; other values keep whatever IdAzienda they had.
                                    if (col.swAzienda) y.IdAzienda = IdAziendaMinimi;
                                    // In the other-amounts mode the overload that also takes the
                                    // contract id is used.
                                    if (!swGestioneAltriImporti) provider.AggiornaMinimi(y); else provider.AggiornaMinimi(y, ContrattoCorrente.Id);
                                }
                            }
                        }
                    }
                }
            }
            // Both lists are reloaded from the provider before leaving the page, so the reopened
            // screen rebuilds bridator columns from the saved state.
            ListaMinimi = provider.LeggiMinimi(ContrattoCorrente.Id);
            ListaColonneMinimi = provider.LeggiColonneMinimi(ContrattoCorrente.Id);
            // The page is exited before the reload, and the same swGestioneAltriImporti flag
            // chooses which screen data is reloaded.
            EsciPageMinimi();
            if (!swGestioneAltriImporti) CaricaDatiGestioneMinimi(); else CaricaImporti();
        }

        /// <summary>
        /// Walks the same column controls as AggiornaElemento and deletes every bound Minimo it
        /// finds. There is no province check and no confirmation prompt before the deletes.
        /// </summary>
        internal void CancellaElemento()
        {
            foreach (var z in stackelemento.Children)
            {
                if (z is UCContrattiLivelliGestioneMinimiColonna)
                {
                    foreach (var t in ((UCContrattiLivelliGestioneMinimiColonna)z).stackValori.Children)
                    {
                        if (t is TextBox)
                        {
                            if (((TextBox)t).GetBindingExpression(TextBox.TextProperty) != null)
                            {
                                Minimo y = ((TextBox)t).GetBindingExpression(TextBox.TextProperty).DataItem as Minimo;
                                if (y != null)
                                {
                                    provider.CancellaMinimi(y);
                                }
                            }
                        }
                    }
                }
            }
            ListaMinimi = provider.LeggiMinimi(ContrattoCorrente.Id);
            ListaColonneMinimi = provider.LeggiColonneMinimi(ContrattoCorrente.Id);
            EsciPageMinimi();
            if (!swGestioneAltriImporti) CaricaDatiGestioneMinimi(); else CaricaImporti();
        }
        #endregion

        #region Scatti
        internal void VediPageScatti()
        {
            InfoPage.VediPage<UCContrattiLivelliGestioneScatti>(ListaUC, this);
        }
        internal void EsciPageScatti()
        {
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// The whole ListaLivelli collection is passed in one call.
        /// </summary>
        internal void AggiornaScatti()
        {
            provider.AggiornaScatti(ListaLivelli);
        }
        /// <summary>
        /// Passes false as the second argument, while CaricaVocipaga loads the same list with true.
        /// </summary>
        internal void CaricaMaggiorazioni()
        {
            ListaMaggiorazioni = provider.CaricaMaggiorazioni(ContrattoCorrente.Id, false);
        }
        internal void AggiornaMaggiorazioni()
        {
            provider.AggiornaMaggiorazioni(ContrattoCorrente.Id, ListaMaggiorazioni);
        }
        #endregion
        #region Importi
        /// <summary>
        /// Each lookup is read twice. The true call fills the filter lists, the false call fills
        /// the edit lists, and then the amounts are loaded.
        /// </summary>
        internal void CaricaDatiImporti()
        {
            ListaElementiFiltro = provider.CaricaElementi(true);
            ListaElementiGestione = provider.CaricaElementi(false);
            ListaProvinceFiltro = provider.CaricaProvince(true);
            ListaProvinceGestione = provider.CaricaProvince(false);
            ListaLivelliFiltro = provider.CaricaLivelli(ContrattoCorrente.Id, true);
            ListaLivelliGestione = provider.CaricaLivelli(ContrattoCorrente.Id, false);
            CaricaImporti();
        }
        internal void CaricaImporti()
        {
            ListaImporti = provider.CaricaImporti(ContrattoCorrente.Id);
            // The filters are applied one after another, each on the result of the step before, so
            // they combine. For example, province 5 with level 2 keeps only rows that match both.
            // A filter that is null or has Id 0 is not applied.
            if (ProvinciaFiltro != null && ProvinciaFiltro.Id != 0) ListaImporti = new ObservableCollection<ValoriPaga>(listaimporti.Where(p => p.IdProvincia == ProvinciaFiltro.Id));
            if (ElementoFiltro != null && ElementoFiltro.Id != 0) ListaImporti = new ObservableCollection<ValoriPaga>(listaimporti.Where(p => p.IdElemento == ElementoFiltro.Id));
            if (LivelloFiltro != null && LivelloFiltro.Id != 0) ListaImporti = new ObservableCollection<ValoriPaga>(listaimporti.Where(p => p.IdLivello == LivelloFiltro.Id));
            // Newest Decorrenza first.
            ListaImporti = new ObservableCollection<ValoriPaga>(ListaImporti.OrderByDescending(o => o.Decorrenza));
            // With no rows the edit and delete flags are turned off, and with at least one row
            // both are on.
            if (ListaImporti.Count == 0)
            {
                ImportoModificabile = false;
                ImportoCancellabile = false;
            }
            else
            {
                ImportoModificabile = true;
                ImportoCancellabile = true;
            }
        }
        /// <summary>
        /// Starts a new unsaved amount prefilled from the element and province filters. The level
        /// is not prefilled, and delete stays off because there is no stored row yet.
        /// </summary>
        internal void AggiungiImporti()
        {
            ImportoCorrente = new ValoriPaga();
            ImportoCorrente.IdContratto = ContrattoCorrente.Id;
            if (ElementoFiltro != null) ImportoCorrente.IdElemento = ElementoFiltro.Id;
            if (ProvinciaFiltro != null) ImportoCorrente.IdProvincia = ProvinciaFiltro.Id;
            ImportoCancellabile = false;
            ImportoModificabile = true;
        }
        internal void AggiornaImporti()
        {
            // The duplicate check runs on freshly read data, not on the filtered list. Any other
            // stored row with the same Decorrenza, element, province and level blocks the save.
            var lista = new ObservableCollection<ValoriPaga>(provider.CaricaImporti(ContrattoCorrente.Id).Where(x => x.Id != ImportoCorrente.Id && x.Decorrenza == ImportoCorrente.Decorrenza && x.IdElemento == ImportoCorrente.IdElemento && x.IdProvincia == ImportoCorrente.IdProvincia && x.IdLivello == ImportoCorrente.IdLivello));
            if (lista.Count != 0)
            {
                MessageBox.Show("Valore già presente in archivio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            provider.AggiornaImporti(ImportoCorrente);
            CaricaImporti();
            // After a successful save the editor is reset to a blank amount.
            ImportoCorrente = new ValoriPaga();


        }
        /// <summary>
        /// Deletes without a confirmation prompt and then reloads the filtered list.
        /// </summary>
        internal void CancellaImporti()
        {
            provider.CancellaImporti(ImportoCorrente);
            CaricaImporti();
        }
        /// <summary>
        /// Saves the current amount, then sets Id to 0 on the same object so the editor holds an
        /// unsaved copy. If the user saves it without changing the date, element, province or
        /// level, AggiornaImporti finds the row just stored (different Id, same key) and refuses
        /// it.
        /// </summary>
        internal void DuplicaImporti()
        {
            provider.AggiornaImporti(ImportoCorrente);
            CaricaImporti();
            ImportoCorrente.Id = 0;
            ImportoCancellabile = false;
            ImportoModificabile = true;
        }
        #endregion
        #region Apprendistato
        internal void CaricaApprendistato()
        {
            ListaApprendistato = provider.CaricaApprendistato(ContrattoCorrente.Id);
        }
        /// <summary>
        /// New apprenticeship records are tied to the current contract before the page opens.
        /// </summary>
        internal void AggiungiApprendistato()
        {
            ApprendistatoCorrente = new Apprendistato();
            ApprendistatoCorrente.IdContratto = ContrattoCorrente.Id;
            VediPageApprendistato();
        }
        /// <summary>
        /// Fresh command objects are created each time the page is shown.
        /// </summary>
        private void VediPageApprendistato()
        {
            InfoPage.VediPage<UCContrattiApprendistatoGestione>(ListaUC, this);
            AggiornaApprendistatoCommand = new DelegateCommand(o => AggiornaApprendistato(), o => AbilitaAggiornaApprendistatoCommand());
            CancellaApprendistatoCommand = new DelegateCommand(o => CancellaApprendistato(), o => AbilitaCancellaApprendistatoCommand());
            AggiornaApprendistatoDecorrenzeCommand = new DelegateCommand(o => AggiornaApprendistatoDecorrenze(), o => AbilitaAggiornaApprendistatoDecorrenzeCommand());
            CancellaApprendistatoDecorrenzeCommand = new DelegateCommand(o => CancellaApprendistatoDecorrenze(), o => AbilitaCancellaApprendistatoDecorrenzeCommand());
        }
        /// <summary>
        /// No duplicate search is done here: IsDuplicate is cleared before IsValid is read.
        /// </summary>
        private bool AbilitaAggiornaApprendistatoCommand()
        {
            if (ApprendistatoCorrente == null) return false;
            ApprendistatoCorrente.IsDuplicate = false;
            return ApprendistatoCorrente.IsValid;
        }
        private bool AbilitaCancellaApprendistatoCommand()
        {
            if (ControlloApprendistatoCommand()) return true;
            return false;

        }
        /// <summary>
        /// Delete is enabled only for a record that has a stored Id.
        /// </summary>
        private bool ControlloApprendistatoCommand()
        {
            if (ApprendistatoCorrente == null) return false;
            if (ApprendistatoCorrente.Id == 0) return false;
            return true;
        }
        private void CancellaApprendistato()
        {
            // No is the default button, so pressing Enter cancels.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // When the provider reports failure the page stays open.
            if (!provider.CancellaApprendistato(ApprendistatoCorrente)) return;
            EsciPageApprendistatoGestione();
        }
        /// <summary>
        /// Saving keeps the page open, and a failed save returns with no further action.
        /// </summary>
        private void AggiornaApprendistato()
        {
            if (!provider.AggiornaApprendistato(ApprendistatoCorrente))
            {
                return;
            }
        }
        /// <summary>
        /// Disposes the two record commands, reloads the list for the contract and then pops the
        /// page.
        /// </summary>
        internal void EsciPageApprendistatoGestione()
        {
            AggiornaApprendistatoCommand.Dispose();
            CancellaApprendistatoCommand.Dispose();
            CaricaApprendistato();
            InfoPage.EsciPage(ListaUC);
        }
        internal void ModificaApprendistato(Apprendistato item)
        {
            ApprendistatoCorrente = item;
            VediPageApprendistato();
        }

        private bool AbilitaAggiornaApprendistatoDecorrenzeCommand()
        {
            if (ApprendistatoDecorrenzeCorrente == null) return false;
            ApprendistatoDecorrenzeCorrente.IsDuplicate = false;
            return ApprendistatoDecorrenzeCorrente.IsValid;
        }
        private bool AbilitaCancellaApprendistatoDecorrenzeCommand()
        {
            if (ControlloApprendistatoDecorrenzeCommand()) return true;
            return false;

        }
        private bool ControlloApprendistatoDecorrenzeCommand()
        {
            if (ApprendistatoDecorrenzeCorrente == null) return false;
            if (ApprendistatoDecorrenzeCorrente.Id == 0) return false;
            return true;
        }
        /// <summary>
        /// After a stored delete, the row is also removed from the parent's in-memory list and the
        /// first remaining start date becomes current.
        /// </summary>
        private void CancellaApprendistatoDecorrenze()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaApprendistatoDecorrenze(ApprendistatoDecorrenzeCorrente)) return;
            ApprendistatoCorrente.ListaDecorrenze.Remove(ApprendistatoDecorrenzeCorrente);
            ImpostaApprendistatoDecorrenze();
        }
        /// <summary>
        /// After a successful save, the start date is added to the parent's list if the list is
        /// missing or does not already contain it. A failed save leaves the list unchanged.
        /// </summary>
        private void AggiornaApprendistatoDecorrenze()
        {
            if (!provider.AggiornaApprendistatoDecorrenze(ApprendistatoDecorrenzeCorrente))
            {
                return;
            }
            if (ApprendistatoCorrente.ListaDecorrenze == null)
            {
                ApprendistatoCorrente.ListaDecorrenze = new ObservableCollection<ApprendistatoDecorrenze>();
                ApprendistatoCorrente.ListaDecorrenze.Add(ApprendistatoDecorrenzeCorrente);
            }
            else
            if (ApprendistatoCorrente.ListaDecorrenze.IndexOf(ApprendistatoDecorrenzeCorrente) == -1) ApprendistatoCorrente.ListaDecorrenze.Add(ApprendistatoDecorrenzeCorrente);
        }
        /// <summary>
        /// Selects the first start date, or null when there are none.
        /// </summary>
        internal void ImpostaApprendistatoDecorrenze()
        {
            ApprendistatoDecorrenzeCorrente = null;
            if (ApprendistatoCorrente.ListaDecorrenze != null && ApprendistatoCorrente.ListaDecorrenze.Count != 0) ApprendistatoDecorrenzeCorrente = ApprendistatoCorrente.ListaDecorrenze[0];
        }
        #endregion
        #region Apprendistato Decorrenze
        /// <summary>
        /// The new start date gets an empty seniority list and the parent's Id, which is 0 while
        /// the apprenticeship is still unsaved.
        /// </summary>
        internal void AggiungiApprendistatoDecorrenze()
        {
            ApprendistatoDecorrenzeCorrente = new ApprendistatoDecorrenze();
            ApprendistatoDecorrenzeCorrente.ListaAnzianita = new ObservableCollection<ApprendistatoAnzianita>();
            ApprendistatoDecorrenzeCorrente.IdApprendistato = ApprendistatoCorrente.Id;
        }
        /// <summary>
        /// A blank Livelli is put at index 0, ahead of the loaded levels, so the level choice
        /// offers an empty entry.
        /// </summary>
        internal void CaricaDatiApprendistato()
        {
            CaricaLivelli();
            ListaLivelliApprendistato = new ObservableCollection<Livelli>();
            ListaLivelliApprendistato.Add(new Livelli());
            foreach (var item in ListaLivelli)
            {
                ListaLivelliApprendistato.Add(item);
            }
        }
        internal void AggiornaApprendistatoAnzianita()
        {
            // The start date row is saved before bridator seniority rows, which carry bridator Id in
            // IdApprendistatoDecorrenze.
            provider.AggiornaApprendistatoDecorrenze(ApprendistatoDecorrenzeCorrente);
            provider.AggiornaApprendistatoAnzianita(ApprendistatoDecorrenzeCorrente);
        }
        /// <summary>
        /// The new seniority row takes the current start date's Id at creation time, which is 0 if
        /// that start date has not been saved yet.
        /// </summary>
        internal void AggiungiApprendistatoAnzianita()
        {
            ApprendistatoAnzianita item = new ApprendistatoAnzianita();
            item.IdApprendistatoDecorrenze = ApprendistatoDecorrenzeCorrente.Id;
            ApprendistatoDecorrenzeCorrente.ListaAnzianita.Add(item);
        }

        #endregion
        #region Vocipaga
        /// <summary>
        /// Loads the two calculation lists of the current pay item, type "D" and type "M".
        /// </summary>
        internal void CaricaTabelleVocipaga()
        {
            ListaCalcoliDatobase = provider.CaricaCalcoliVocipaga(VocepagaCorrente.Id, "D");
            ListaCalcoliMoltiplicatore = provider.CaricaCalcoliVocipaga(VocepagaCorrente.Id, "M");
        }

        /// <summary>
        /// A reference contract with Id 0 loads pay items through the overload without a contract
        /// id. The default view is rebuilt on each load so the grid binds to the new collection.
        /// </summary>
        internal void CaricaVocipaga()
        {
            if (ContrattoRiferimento.Id == 0) ListaVocipaga = provider.GetVocipaga(); else ListaVocipaga = provider.GetVocipaga(ContrattoRiferimento.Id);
            ListaVocipagaView = CollectionViewSource.GetDefaultView(ListaVocipaga);
            ListaMaggiorazioni = provider.CaricaMaggiorazioni(ContrattoCorrente.Id, true);
            ListaElementiPersonali = provider.CaricaElementiPersonali();
            ListaCodiciPresenza = provider.CaricaCodiciPresenza();
        }

        /// <summary>
        /// The code is taken from the last item in list order plus one, or 1 for an empty list. For
        /// example, codes 1, 2, 7 give 8. IdContratto is null when the reference contract has Id 0.
        /// </summary>
        internal void AggiungiVocipaga()
        {
            VocepagaCorrente = new Vocipaga();
            if (ContrattoRiferimento.Id == 0) VocepagaCorrente.IdContratto = null; else VocepagaCorrente.IdContratto = ContrattoRiferimento.Id;
            if (ListaVocipaga.Count == 0) VocepagaCorrente.Codice = 1; else
            {
                VocepagaCorrente.Codice = ListaVocipaga.Last().Codice;
                VocepagaCorrente.Codice++;
            }
            VediPageVocipaga();
        }

        /// <summary>
        /// Copies the current pay item, either within the current list or into another contract
        /// chosen by code. The user is asked for the destination code, it is checked for
        /// uniqueness, and the item is saved as a new record.
        /// </summary>
        internal void DuplicaVocipaga()
        {
            int val = 1;
            int? IdContratto = null;

            // Only non-standard items offer the prompt for another contract; standard items are
            // always copied within the current list.
            if (!VocepagaCorrente.swContrattoStandard)
            {
                InputBox input = new InputBox("Inserire il codice contratto se si intende duplicare in altro contratto, lasciare vuoto altrimenti", null, TipoTexbox.Intero);
                if (input.ShowDialog())
                {
                    // An entry of 0, or a cancelled prompt, keeps the copy in the current list.
                    if (input.ValoreIntero != 0)
                    {
                        IdContratto = provider.getIdContrattoByCodice(input.ValoreIntero);
                        if (IdContratto == null)
                        {
                            MessageBox.Show("Contratto inesistente");
                            return;
                        }
                    }
                }
            }


            // Proposed code: the last current item's code plus one, or, for another contract, the
            // value from getUltimoCodice plus one. For example, 12 proposes 13.
            if (IdContratto == null)
            {
                if (ListaVocipaga.Count != 0)
                {
                    val = ListaVocipaga.Last().Codice;
                    val++;
                }
            }
            else
            {
                val = provider.getUltimoCodice((int)IdContratto)+1;
            }
            var inputBox = new InputBox("Imposta il codice di destinazione", val, TipoTexbox.Intero);
            if (!inputBox.ShowDialog()) return;
            // A code of 0 aborts the copy.
            if (inputBox.ValoreIntero == 0) return;
            if (MessageBox.Show("Confermi la duplicazione della voce?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            int ContVoci = 0;

            // Locally, uniqueness is checked among items with the same IdContratto, excluding the
            // item itself. For another contract, the count comes from provider.esisteVoce.
            if (IdContratto == null)
                ContVoci = ListaVocipaga.Where(x => x.Codice == (short)inputBox.ValoreIntero && x.IdContratto == VocepagaCorrente.IdContratto && x.Id != VocepagaCorrente.Id).Count();
            else ContVoci = provider.esisteVoce((int)IdContratto, inputBox.ValoreIntero);
            if (ContVoci != 0)
            {
                MessageBox.Show("Codice già presente.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // The cast to short is unchecked by default, so a value such as 40000 becomes -25536.
            VocepagaCorrente.Codice = (short)inputBox.ValoreIntero;
            // The open object itself is turned into the new record: setting Id to 0 makes the next
            // save a new row.
            VocepagaCorrente.Id = 0; 
            if (IdContratto != null)
            {
                VocepagaCorrente.IdContratto = IdContratto; 
            }
            else
            {
                // Only same-contract copies get the " Copia" suffix, cut to 30 characters. A
                // 28-character description therefore ends in " C".
                if ((VocepagaCorrente.Descrizione + " Copia").Length > 30) VocepagaCorrente.Descrizione = (VocepagaCorrente.Descrizione + " Copia").Substring(0, 30);
                else VocepagaCorrente.Descrizione = VocepagaCorrente.Descrizione + " Copia";
            }
            // On success AggiornaVocipaga already leaves the page. A same-contract copy then
            // reloads the list and reopens the editor on the copy.
            AggiornaVocipaga();
            if (IdContratto == null)
            {
                CaricaVocipaga();
                ModificaVocipaga(VocepagaCorrente);
            }
            else
            {
                MessageBox.Show("Voce duplicata correttamente");
            }


        }
        /// <summary>
        /// Both checks allow the action only for a stored pay item.
        /// </summary>
        private bool CanDuplicaVocipaga()
        {
            if (VocepagaCorrente.Id == 0) return false;
            return true;
        }
        private bool CanAccorpaVocipaga()
        {
            if (VocepagaCorrente.Id == 0) return false;
            return true;
        }
        private void VediPageVocipaga()
        {
            InfoPage.VediPage<UCContrattiVocipagaGestione>(ListaUC, this);
            AggiornaVocipagaCommand = new DelegateCommand(o => AggiornaVocipaga(), o => AbilitaAggiornaVocipagaCommand());
            CancellaVocipagaCommand = new DelegateCommand(o => CancellaVocipaga(), o => AbilitaCancellaVocipagaCommand());
        }
        private bool AbilitaDuplicaVocipagaCommand()
        {
            if (ControlloVocipagaCommand()) return true;
            return false;

        }

        /// <summary>
        /// Lets the user pick other pay items to merge into the current one, then calls the
        /// provider once per selected item.
        /// </summary>
        internal void AccorpaVocipaga()
        {
            ListaVocipagaAccorpabili = new ObservableCollection<Vocipaga>();
            // Copies are listed so the Selezionato flags set in the dialog do not touch
            // ListaVocipaga.
            foreach (var item in ListaVocipaga.Where(x => x.Id != VocepagaCorrente.Id))
            {
                Vocipaga y = new Vocipaga();
                GestioneDB.CopiaProprieta(item, y);
                ListaVocipagaAccorpabili.Add(y);
            }
            ListaVocipagaAccorpabiliView = CollectionViewSource.GetDefaultView(ListaVocipagaAccorpabili);
            // The dialog opens pre-filtered on the current item's description.
            FiltroVocipagaAccorpabili = VocepagaCorrente.Descrizione;
            WPFVocipagaAccorpa w = new WPFVocipagaAccorpa(this);
            w.ShowDialog();
            // Closing the dialog with nothing selected ends the method without a prompt.
            if (ListaVocipagaAccorpabili.Count(x => x.Selezionato) == 0) return;
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio,
                                       MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel) return;
            // The wait cursor covers the provider calls; the cursor is then set back to an arrow.
            Mouse.OverrideCursor = Cursors.Wait;
            foreach (var item in ListaVocipagaAccorpabili.Where(x => x.Selezionato)) provider.AccorpaVocipaga(item.Id, VocepagaCorrente.Id);
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Operazione Completata");



        }
        /// <summary>
        /// Blocks saving when another item in ListaVocipaga has the same Codice and IdContratto.
        /// For example, editing code 5 while a different item already holds code 5 sets IsDuplicate
        /// and returns false even when IsValid is true.
        /// </summary>
        private bool AbilitaAggiornaVocipagaCommand()
        {
            if (VocepagaCorrente == null) return false;
            VocepagaCorrente.IsDuplicate = false;

            var val = ListaVocipaga.Where(x => x.Codice == VocepagaCorrente.Codice && x.IdContratto == VocepagaCorrente.IdContratto && x.Id != VocepagaCorrente.Id).Count();
            var val1 = VocepagaCorrente.IsValid;
            if (val != 0)
            {
                val1 = false;
                VocepagaCorrente.IsDuplicate = true;
            }
            return val1;
        }
        private bool AbilitaCancellaVocipagaCommand()
        {
            if (ControlloVocipagaCommand()) return true;
            return false;

        }
        private bool ControlloVocipagaCommand()
        {
            if (VocepagaCorrente == null) return false;
            if (VocepagaCorrente.Id == 0) return false;
            return true;
        }
        private void CancellaVocipaga()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaVocipaga(VocepagaCorrente)) return;
            EsciPageVocipagaGestione();
        }
        /// <summary>
        /// Both calculation lists are saved together with the item, and the page is exited only on
        /// success.
        /// </summary>
        private void AggiornaVocipaga()
        {
            if (!provider.AggiornaVocipaga(VocepagaCorrente, ListaCalcoliDatobase, ListaCalcoliMoltiplicatore)) return;
            EsciPageVocipagaGestione();
        }
        internal void EsciPageVocipagaGestione()
        {
            AggiornaVocipagaCommand.Dispose();
            CancellaVocipagaCommand.Dispose();
            CaricaVocipaga();
            InfoPage.EsciPage(ListaUC);
        }
        internal void ModificaVocipaga(Vocipaga item)
        {
            VocepagaCorrente = item;
            VediPageVocipaga();
        }

        /// <summary>
        /// Adds a calculation row of type "D" or "M" with TipoValore "C". Progressivo is the last
        /// row's plus one, or 1 for an empty list, so a last Progressivo of 3 gives 4. Any other
        /// type adds nothing.
        /// </summary>
        internal void AggiungiVocipagaCalcoli(string tipo)
        {
            Vocipagacalcoli item = new Vocipagacalcoli();
            item.IdVoce = VocepagaCorrente.Id;
            item.Tipo = tipo;
            item.Progressivo = 0;
            item.TipoValore = "C";
            switch (tipo)
            {
                case "D":

                    if (ListaCalcoliDatobase.Count != 0)
                    {
                        item.Progressivo = ListaCalcoliDatobase.Last().Progressivo;
                    }
                    item.Progressivo++;
                    ListaCalcoliDatobase.Add(item);
                    break;
                case "M":

                    if (ListaCalcoliMoltiplicatore.Count != 0)
                    {
                        item.Progressivo = ListaCalcoliMoltiplicatore.Last().Progressivo;
                    }
                    item.Progressivo++;
                    ListaCalcoliMoltiplicatore.Add(item);
                    break;
                default:
                    return;
            }

        }

        /// <summary>
        /// Only the last row of the chosen list can be removed. A row with a nonzero Valore asks
        /// for confirmation, with Cancel as the default, and an empty list or unknown type does
        /// nothing.
        /// </summary>
        internal void EliminaVocipagaCalcoli(string tipo)
        {
            switch (tipo)
            {
                case "D":
                    if (ListaCalcoliDatobase.Count!=0) { 
                    if (ListaCalcoliDatobase.Last().Valore != 0) if (MessageBox.Show("La riga contiente un valore! Confemi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.Cancel) == MessageBoxResult.Cancel) return;
                    ListaCalcoliDatobase.Remove(ListaCalcoliDatobase.Last()); }
                    break;
                case "M":
                        if (ListaCalcoliMoltiplicatore.Count != 0)
                        {
                            if (ListaCalcoliMoltiplicatore.Last().Valore != 0)
                                if (MessageBox.Show("La riga contiente un valore! Confemi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.Cancel) == MessageBoxResult.Cancel) return;
                            ListaCalcoliMoltiplicatore.Remove(ListaCalcoliMoltiplicatore.Last());
                        }
                    break;
                default:
                    return;
            }
        }
        #endregion
    }
}
