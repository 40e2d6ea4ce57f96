/*
 * View model shared by the list, edit and merge screens, holding the carrier list, a filtered view
 * over it, the carrier being edited and the stack of controls that make up the page. Aggiungi and
 * Modifica set ItemCorrente and NuovoItem, then push the edit screen. Aggiorna and Cancella call
 * the provider and, on success, reload the list and pop back. Accorpa lets the user tick other
 * carriers and merges each one into the current carrier.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using MessageBox = System.Windows.MessageBox;

namespace Vettori.VVModel
{
	public class VettoriVVM : INotifyPropertyChanged
	{
		/// <summary>
		/// The page pushes the list control here, and VediPageGestione and EsciPageGestione put the
		/// edit screen on the stack and take it off.
		/// </summary>
		public Stack<UserControl> ListaUC;
		private Model.Vettori itemcorrente;
		private DataAccess.VettoriProvider provider;
		public ICollectionView ListaVettoriView; //per filtro griglia

		public Controlli.Command.DelegateCommand AggiornaCommand { get; private set; }
		public Controlli.Command.DelegateCommand CancellaCommand { get; private set; }

		public event PropertyChangedEventHandler PropertyChanged;
		public Model.Vettori ItemCorrente
		{
			get
			{
				return itemcorrente;
			}

			set
			{
				itemcorrente = value;
				OnPropertyChanged("ItemCorrente");
			}
		}

		public ObservableCollection<Model.Vettori> ListaVettori { get; set; }
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSesso { get; set; }
		public ObservableCollection<Model.VettoriAccorpabili> ListaVettoriAccorpabili { get; set; }

		public string FiltroVettori
		{
			get
			{
				return filtroschedacontabile;
			}

			set
			{
				filtroschedacontabile = value;
				// Setting Filter makes the view re-run ListaVettoriViewFiltro over every item, so
				// each change to the text refreshes the grid.
				ListaVettoriView = CollectionViewSource.GetDefaultView(ListaVettori);
				ListaVettoriView.Filter = ListaVettoriViewFiltro;
				OnPropertyChanged("FiltroVettori");
			}
		}

		private bool ListaVettoriViewFiltro(object item)
		{
			Model.Vettori mq = (Model.Vettori)item;

			if (mq == null)
				return false;

			// Case-insensitive substring match: with filter "est", "Nord Est" is kept because both
			// sides are upper-cased. A null or empty filter keeps every item.
			if (!string.IsNullOrEmpty(FiltroVettori))
				if (!mq.Descrizione.ToUpper().Contains(FiltroVettori.ToUpper()))
					return false;

			return true;
		}

		public bool NuovoItem = false;
		private string filtroschedacontabile = null;
		public VettoriVVM(DataAccess.VettoriProvider provider)
		{
			this.provider = provider;
			ListaVettori = this.provider.GetVettori();   //creo collezione vettori
			ListaSesso = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle("SESSO");
			AggiornaCommand = new Controlli.Command.DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
			CancellaCommand = new Controlli.Command.DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
			ListaVettoriView = CollectionViewSource.GetDefaultView(ListaVettori);
		}

		private bool AbilitaAggiornaCommand()
		{
			// Throws if ItemCorrente or bridator registry is null, so a carrier must be loaded before
			// the buttons are queried.
			if (ItemCorrente.IsValid && ItemCorrente.Anagrafica.IsValid)
				return true;
			else
				return false;
		}

		private bool AbilitaCancellaCommand()
		{
			if (ControlloCommand())
				return true;
			else
				return false;
		}

		private bool ControlloCommand()
		{
			// A carrier that has not been saved yet still has Id 0, so delete stays disabled for
			// new items.
			if (ItemCorrente.Id == 0)
				return false;

			return true;
		}

		private void AggiornaStato()
		{
			OnPropertyChanged("ListaVettori");
		}

		protected void OnPropertyChanged(string propertyName)
		{
			if (PropertyChanged != null)
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}

		public void Aggiungi()
		{
			ItemCorrente = new Model.Vettori();
			ItemCorrente.Anagrafica = new Anagrafica();
			ItemCorrente.Anagrafica.TipoSoggetto = "05";
			NuovoItem = true;
			VediPageGestione();
		}

		public void Modifica(Model.Vettori item)
		{
			ItemCorrente = new Model.Vettori();
			// The new object is replaced at once, so the edit screen works on the list's own
			// instance until the list is reloaded.
			ItemCorrente = item;
			NuovoItem = false;
			VediPageGestione();
		}

		internal void Accorpa()
		{
			ListaVettoriAccorpabili = new ObservableCollection<Model.VettoriAccorpabili>();
			// The current carrier is left out so that it cannot be merged into itself.
			foreach (var item in ListaVettori.Where(x => x.Id != ItemCorrente.Id).OrderBy(x => x.Descrizione))
			{
				ListaVettoriAccorpabili.Add(new Model.VettoriAccorpabili(item));
			}

			//apro finestra per richiesta elementi
			WPFVettori finestrapopup = new WPFVettori(this);
			finestrapopup.ShowDialog();

			// Annulla in the dialog clears every tick, so cancelling ends here the same way as
			// closing with nothing ticked.
			if (ListaVettoriAccorpabili.Count(x => x.Selezionato) == 0)
				return;

			//verifico se è possibile accorpare
			bool ok = false;

			ok = true;

			if (!ok)
			{
				MessageBox.Show("Non tutti gli elementi sono accorpabili");
				return;
			}

			//conferma azione
			if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel,
					 MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
				return;

			foreach (var elemento in ListaVettoriAccorpabili.Where(x => x.Selezionato))
			{
				// Each ticked carrier is merged and deleted in its own database context, so merges
				// already done stay in place if a later one throws.
				provider.Accorpa(elemento.Id, ItemCorrente.Id);
			}

			// The same collection instance comes back refilled, so bound views update through its
			// own change events.
			ListaVettori = provider.GetVettori();
			MessageBox.Show("Operazione Completata");
		}

		public void EsciPageGestione()
		{
			ListaVettori = provider.GetVettori();
			InfoPage.EsciPage(ListaUC);
			AggiornaStato();
			ListaVettoriView = CollectionViewSource.GetDefaultView(ListaVettori);
			ListaVettoriView.Filter = ListaVettoriViewFiltro;
		}

		public void VediPageGestione()
		{
			InfoPage.VediPage<UCVettoriGestione>(ListaUC, this);

			if (!NuovoItem)
			{
				UCVettoriGestione uc = (UCVettoriGestione)ListaUC.Peek();
			}
		}

		public void Aggiorna()
		{
			// On a failed save, the edit screen stays open with the user's input.
			if (!provider.Aggiorna(ItemCorrente, NuovoItem))
				return;

			EsciPageGestione();
		}

		public void Cancella()
		{
			//conferma azione
			if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
					 MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;

			if (!provider.Cancella(ItemCorrente))
				return;

			EsciPageGestione();
		}
	}
}
