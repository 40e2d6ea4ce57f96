/*
 * Holds the edit-page logic of the item view model: it checks a service item, duplicates, deletes
 * and merges items, prints where an item is used in bills of materials, computes a volume and
 * opens the list print page. Modifica loads the full item, resolves its UTF, Conai and
 * linked-module values and then calls VediPageGestione, which builds the page's commands before
 * showing it. EsciPageGestione disposes those commands, reloads the list and rebinds its filtered
 * view, so the two are called in pairs. Most methods read or replace the shared ItemCorrente and
 * act on what the user left in the view model's properties after a ShowDialog.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using Articoli.DataAccess;
using Articoli.Model;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using Main;
using ListaArticoli = Articoli.Model.ListaArticoli;
using TextBox = System.Windows.Controls.TextBox;


namespace Articoli.VVModel
{
    /// <summary>
    /// Gestioni delle Proprietà dell'Articolo
    /// </summary>
    public partial class ArticoliVVM : System.ComponentModel.INotifyPropertyChanged
	{
		/// <summary>
		/// Returns false when a required field is missing. Every check runs, so the user may see
		/// several error boxes in a row. Producer and both sub-accounts always block. A missing
		/// sale or purchase price blocks unless TipoArticolo is "S", where it only warns. The
		/// description is upper-cased first, even when the check fails.
		/// </summary>
		private bool CtrLineService()
		{
			bool swret = true;
			ItemCorrente.Descrizione = ItemCorrente.Descrizione.ToUpper();

			if (ItemCorrente.IdProduttore.IsNullOrZero())
			{
				MessageBox.Show("Manca produttore", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				swret = false;
			}
			if (ItemCorrente.PrezzoVendita.IsNullOrZero())
			{
				MessageBox.Show("Manca prezzo di vendita", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				if (ItemCorrente.TipoArticolo != "S") swret = false;
			}
			if (ItemCorrente.PrezzoAcquisto.IsNullOrZero())
			{
				MessageBox.Show("Manca prezzo di acquisto", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				if (ItemCorrente.TipoArticolo != "S") swret = false;
			}
			if (ItemCorrente.IdSottocontoVendita.IsNullOrZero())
			{
				MessageBox.Show("Manca sottoconto di vendita", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				swret = false;
			}
			if (ItemCorrente.IdSottocontoAcquisti.IsNullOrZero())
			{
				MessageBox.Show("Manca sottoconto di acquisto", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				swret = false;
			}
			return swret;
		}
		/// <summary>
		/// Copies the current item into a new one with Id reset to default and Codice blank, so the
		/// copy no longer points at the source record and the user must give it a code.
		/// </summary>
		public void Duplica()
		{
			Model.Articoli articoli = new Model.Articoli();
			articoli = (Model.Articoli)ItemCorrente.Clone();
			articoli.Id = default!;
			articoli.Codice = "";
			ItemCorrente = new Model.Articoli();
			ItemCorrente = articoli;
			// With the item counter active, a fresh code is generated and bridator producer and product
			// group, when present, overwrite the ones copied from the source item.
			if (DGMagazzino.swAttivazioneContatoreArticoli == true)
			{
				var codArticolo = LibreriaMagazzino.VarieMagazzino.FormazioneArticolo(DGMagazzino);
				ItemCorrente.Codice = codArticolo.Sigla;
				if (codArticolo.IdProduttore != null) ItemCorrente.IdProduttore = (short)codArticolo.IdProduttore;
				if (codArticolo.IdGruppoMerceologico != null) ItemCorrente.IdGruppoMerce = codArticolo.IdGruppoMerceologico;
			}
			// ListaBarcode, ListaClifor, ListaDistintaBase, ListaSostitutivi, ListaTaglie and
			// ListaUm are replaced by empty collections and the image is cleared, so none of these
			// are carried from the source item into the copy.
			ItemCorrente.ListaBarcode = new ObservableCollection<Model.Articolibarcode>();
			ItemCorrente.ListaClifor = new ObservableCollection<Model.Articoliclifor>();
			ItemCorrente.ListaDistintaBase = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>();
			ItemCorrente.ListaSostitutivi = new ObservableCollection<Model.Articolisostitutivi>();
			ItemCorrente.ListaTaglie = new ObservableCollection<Model.Articolitaglie>();
			ItemCorrente.ListaUm = new ObservableCollection<Model.Articoliunitamisure>();
			ItemCorrente.Immagine = string.Empty;
			// The page is already open, so its commands stay as they are. The panel is hidden and
			// disabled, the control set to width 870 with the image column collapsed, the panel
			// rebuilt on "Anagrafica", and focus moved to txtCodice for the new code.
			Pannello.IsEnabled = false; //Disabilita i Bottoni
			Pannello.Visibility = Visibility.Hidden;
			UCG.Width = 870;
			UCG.grdImmagine.Width = new GridLength(0);
			CreaPannello();
			Pannello.BottoneAttivo = "Anagrafica";
			var aux = UCG.FindName("txtCodice");
			(aux as TextBox)!.Focus();
		}
		/// <summary>
		/// Lists the items whose bills of materials use the current item and shows them in the
		/// ArticoliUtilizzoDB.rdlc report.
		/// </summary>
		public void UtilizzoDisbase()
		{
			ObservableCollection<UtilizzoDB> ObsUtilizzo = new ObservableCollection<UtilizzoDB>();
			ObsUtilizzo = provider.UtilizzoDb(ItemCorrente.Id);
			foreach (var item in ObsUtilizzo)
			{
				var dettaglio = ListaArticoli.First(x => x.Id == item.IdArticolo);
				// Only rows whose item has no DataFineUtilizzo get code, producer and description;
				// the filter below keeps just the rows that have a Codice. First throws when a
				// returned IdArticolo is not in ListaArticoli.
				if (dettaglio.DataFineUtilizzo.IsNullOrZero())
				{
					item.Codice = dettaglio.Codice;
					item.Produttore = dettaglio.Produttore;
					item.Descrizione = dettaglio.Descrizione;

				}
			}
			ObsUtilizzo = new ObservableCollection<UtilizzoDB>(ObsUtilizzo.Where(x => x.Codice != null));
			List<ParametriReport> listaParametri = new List<ParametriReport>();
			// The report receives two parameters: the company name, and the trimmed item code
			// followed by the description.
			ParametriReport p1 = new ParametriReport() { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane! };
			listaParametri.Add(p1);
			ParametriReport p2 = new ParametriReport() { Nome = "Articolo", Valore = ItemCorrente.Codice!.Trim() + " " + ItemCorrente.Descrizione };
			listaParametri.Add(p2);
			var rpt = new Main.ElsatixRepo("Articoli", ObsUtilizzo, "ArticoliUtilizzoDB.rdlc", listaParametri);
			rpt.ShowDialog();
		}

		/// <summary>
		/// Asks for confirmation with No as the default button. The page is left only when
		/// provider.Cancella reports success; otherwise the user stays on the edit page with the
		/// item unchanged.
		/// </summary>
		public void Cancella()
		{
			MessageBoxResult dr = MessageBox.Show("Confermi la cancellazione?",
			InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
			if (dr == MessageBoxResult.No) return;
			if (provider.Cancella(ItemCorrente))
			{
				EsciPageGestione();
			}
			else return;
		}
		/// <summary>
		/// Replaces ItemCorrente with the record LeggiArticolo returns for the row's id, then fills
		/// the lookup-derived fields before the page opens.
		/// </summary>
		public void Modifica(ListaArticoli item)
		{
			ItemCorrente = new Model.Articoli();
			ItemCorrente = LeggiArticolo(item.Id);
			// A UTF code found in ListaUtfArticoli sets UtfArticoliAccise to that entry's
			// IdParent. A code that is not found is reported and cleared, so the item opens with
			// no UTF code.
			if (ItemCorrente.UtfArticolo != null)
			{
				var i = ListaUtfArticoli.FirstOrDefault(x => x.Codice == ItemCorrente.UtfArticolo);
				if (i != null)
				{
					UtfArticoliAccise = i.IdParent;
				}
				else
				{
					MessageBox.Show("Codice prodotto UTF errato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
					ItemCorrente.UtfArticolo = null;
				}
			}
			else
			{
				// With no UTF code on the item, the default entry with code "1025" is used; that
				// entry must exist in ListaUtfArticoli or reading bridator Id throws.
				UtfArticoliAccise = ListaUtfArticoli.FirstOrDefault(x => x.Codice == "1025").Id;
			}
			CaricaUtfArticoli();
			//Tipo materiale Conai
			if (!string.IsNullOrEmpty(ItemCorrente.ConaiTipo))
			{
				// The stored Conai code names a material, and its Sottotipo picks the matching
				// type, whose code fills ConaiTipoMateriale. Both lookups use First and throw when
				// nothing matches.
				var materiale = ListaConaiMateriale.First(x => x.Codice == ItemCorrente.ConaiTipo);
				var tipo = ListaConaiTipo.First(x => x.Sottotipo == materiale.Sottotipo);
				ItemCorrente.ConaiTipoMateriale = tipo.Codice;
			}

			//Moduli collegati
			foreach (var dettaglio in ListaModuliCollegati) dettaglio.Selezionato = false;
			// Every module is unselected first, so ticks left from a previously opened item do not
			// remain. Only the ids listed in ModuliCollegati are then selected again.
			if (!string.IsNullOrEmpty(ItemCorrente.ModuliCollegati))
			{
				string[] moduli = ItemCorrente.ModuliCollegati.Split('|');
				// The loop stops one short of the array end, so the text is expected to end with a
				// trailing '|': "3|7|" splits into "3","7","" and selects modules 3 and 7. A value
				// without the trailing separator drops bridator last module, and an id with no match in
				// ListaModuliCollegati throws from First.
				for (int i = 0; i < moduli.Length - 1; i++)
				{
					int idmodulo = Convert.ToInt16(moduli[i]);
					var modulo = ListaModuliCollegati.First(x => x.Id == idmodulo);
					modulo.Selezionato = true;
				}
			}


			VediPageGestione(true);
			Pannello.IsEnabled = true;
		}
		/// <summary>
		/// Merges other items into the current one. The candidates are every item except the
		/// current one, shown in WPFArticoliAccorpa with the main list's filter text preloaded.
		/// </summary>
		public void Accorpa()
		{

			ListaArticoliAccorpabili = new ObservableCollection<ArticoliAccorpabili>();
			foreach (var dettaglio in ListaArticoli.Where(x => x.Id != ItemCorrente.Id))
			{
				ListaArticoliAccorpabili.Add(new ArticoliAccorpabili(dettaglio));
			}
			ListaArticoliAccorpabiliView = CollectionViewSource.GetDefaultView(ListaArticoliAccorpabili);
			FiltroArticoliAccorpabili = FiltroArticolo;
			var dialog = new WPFArticoliAccorpa(this);
			dialog.ShowDialog();
			// If the dialog closes with no item ticked, the method ends without asking anything.
			if (ListaArticoliAccorpabili.Count(x => x.Selezionato == true) == 0) return;
			//Controlla se sono tutti accorpabili
			bool swController = false;
			//Il vecchio rule viene eliminato con la
			//nuova gestione articoli bloccati e non pertanto
			//entra direttamente nel codice di seguito
			swController = true;
			if (!swController)
			{
				MessageBox.Show("Non tutti gli elementi sono accorpabili");
				return;
			}
			MessageBoxResult mbr = MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK);
			if (mbr == MessageBoxResult.Cancel) return;
			// After confirmation, each ticked item is passed to provider.Accorpa with the current
			// item's id, one call per item, under a wait cursor.
			Mouse.OverrideCursor = Cursors.Wait;
			foreach (var dettaglio in ListaArticoliAccorpabili.Where(x => x.Selezionato == true)) provider.Accorpa(dettaglio.Id, ItemCorrente.Id);
			Mouse.OverrideCursor = Cursors.Arrow;
			MessageBox.Show("Operazione Completata");


		}
		/// <summary>
		/// Closes the edit page and disposes the commands created in VediPageGestione, then reloads
		/// the list sorted by code and restores bridator filter.
		/// </summary>
		public void EsciPageGestione()
		{
			CaricaArticoli(TipoRicercaAnagrafica.Codice);
			InfoPage.EsciPage(ListaUC);
			// Each Dispose here matches a command assigned in VediPageGestione. A command added
			// there needs its matching Dispose added here.
			AggiornaCommand.Dispose();
			DuplicaCommand.Dispose();
			DisbaseCommand.Dispose();
			CancellaCommand.Dispose();

			AggiornaSoStitutiCommand.Dispose();
			CancellaSostitutiCommand.Dispose();
			AggiornaCategoriaScontoCommand.Dispose();
			CancellaCategoriaScontoCommand.Dispose();

			StampaBarcodeCommand.Dispose();
			AggiornaBarcodeCommand.Dispose();
			CancellaBarcodeCommand.Dispose();

			AggiornaCliforCommand.Dispose();
			CancellaCliforCommand.Dispose();
			AggiornaRicambiCommand.Dispose();
			CancellaRicambiCommand.Dispose();
			AggiornaDbCommand.Dispose();
			CancellaDbCommand.Dispose();
			AggiornaUmCommand.Dispose();
			CancellaUmCommand.Dispose();

			NuovoTaglieCommand.Dispose();
			AggiornaTaglieCommand.Dispose();
			CancellaTaglieCommand.Dispose();

			ListaArticoliView = CollectionViewSource.GetDefaultView(ListaArticoli);
			ListaArticoliView.Filter = ListaArticoliViewFiltro;
		}
		/// <summary>
		/// Builds a new command for each button of every tab, then opens the edit page. The panel
		/// starts on the "Anagrafica" tab and is enabled only when requested.
		/// </summary>
		public void VediPageGestione(bool pannello)
		{
			// Every command pairs an action with an Abilita method used as its can-execute check.
			// The commands are built anew on each entry because EsciPageGestione disposes them on
			// exit.
			AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
			DuplicaCommand = new DelegateCommand(o => Duplica(), o => AbilitaDuplicaCommand());
			DisbaseCommand = new DelegateCommand(o => UtilizzoDisbase(), o => AbilitaDisbaseCommand());
			CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());

			AggiornaSoStitutiCommand = new DelegateCommand(o => AggiornaSostitutivi(), o => AbilitaAggiornaSostitutiviCommand());
			CancellaSostitutiCommand = new DelegateCommand(o => CancellaSostitutivi(), o => AbilitaCancellaSostitutiviCommand());
			AggiornaCategoriaScontoCommand = new DelegateCommand(o => AggiornaCategoriaSconto(), o => AbilitaAggiornaCategoriaScontoCommand());
			CancellaCategoriaScontoCommand = new DelegateCommand(o => CancellaCategoriaSconto(), o => AbilitaCancellaCategoriaScontoCommand());

			StampaBarcodeCommand = new DelegateCommand(o => StampaBarcode(), o => AbilitaStampaBarcodeCommand());
			AggiornaBarcodeCommand = new DelegateCommand(o => AggiornaBarcode(), o => AbilitaAggiornaBarcodeCommand());
			CancellaBarcodeCommand = new DelegateCommand(o => CancellaBarcode(), o => AbilitaCancellaBarcodeCommand());

			AggiornaCliforCommand = new DelegateCommand(o => AggiornaClifor(), o => AbilitaAggiornaCliforCommand());
			CancellaCliforCommand = new DelegateCommand(o => CancellaClifor(), o => AbilitaCancellaCliforCommand());
			AggiornaRicambiCommand = new DelegateCommand(o => AggiornaRicambi(), o => AbilitaAggiornaRicambiCommand());
			CancellaRicambiCommand = new DelegateCommand(o => CancellaRicambi(), o => AbilitaCancellaRicambiCommand());

			AggiornaDbCommand = new DelegateCommand(o => AggiornaDb(), o => AbilitaAggiornaDbCommand());
			CancellaDbCommand = new DelegateCommand(o => CancellaDb(), o => AbilitaCancellaDbCommand());
			FabbisognoDbCommand = new DelegateCommand(o => FabbisognoDb(), o => AbilitaFabbisognoDbCommand());

			AggiornaUmCommand = new DelegateCommand(o => AggiornaUm(), o => AbilitaAggiornaUmCommand());
			CancellaUmCommand = new DelegateCommand(o => CancellaUm(), o => AbilitaCancellaUmCommand());

			NuovoTaglieCommand = new DelegateCommand(o => AggiungiTaglie(), o => AbilitaNuovoTaglieCommand());
			AggiornaTaglieCommand = new DelegateCommand(o => AggiornaTaglie(), o => AbilitaAggiornaTaglieCommand());
			CancellaTaglieCommand = new DelegateCommand(o => CancellaTaglie(), o => AbilitaCancellaTaglieCommand());

			// The page is shown, then the panel is built and set to the "Anagrafica" tab. Modifica
			// passes true for pannello, so an existing item opens with the panel enabled.
			InfoPage.VediPage<UCArticoliGestione>(ListaUC, this);
			CreaPannello();
			Pannello.BottoneAttivo = "Anagrafica";
			Pannello.IsEnabled = pannello;
		}
		/// <summary>
		/// Leaves the print page that Stampa opens. The list is reloaded by code, but no commands
		/// are disposed, because Stampa opens that page without going through VediPageGestione.
		/// </summary>
		internal void EsciPageGestioneStampa()
		{
			CaricaArticoli(TipoRicercaAnagrafica.Codice);
			InfoPage.EsciPage(ListaUC);
		}

		/// <summary>
		/// Replaces the description with the result of the CaratteriSpeciali extension applied to
		/// it.
		/// </summary>
		internal void ctrDescrizione()
		{
			ItemCorrente.Descrizione = ItemCorrente.Descrizione.CaratteriSpeciali();
		}

		/// <summary>
		/// The three dimensions are cleared before WPFArticoliCalcoloVolume opens, so each
		/// calculation starts from empty fields.
		/// </summary>
		internal void CalcoloVolume()
		{
			AltezzaVolume = null;
			LarghezzaVolume = null;
			ProfonditaVolume = null;
			var vistaVolume	= new WPFArticoliCalcoloVolume(this);
			vistaVolume.ShowDialog();

		}
		/// <summary>
		/// Multiplies the entered dimensions, skipping a width or depth that is null or zero
		/// instead of zeroing the result. Height 2, width 3 and no depth gives 6. A null height
		/// leaves VolumeCalcolato null, since the multiplications that follow also give null.
		/// </summary>
		internal void clcVolume()
		{
			VolumeCalcolato = AltezzaVolume;
			if (!LarghezzaVolume.IsNullOrZero())
			{
				VolumeCalcolato = VolumeCalcolato * LarghezzaVolume;
			}
			if (!ProfonditaVolume.IsNullOrZero())
			{
				VolumeCalcolato = VolumeCalcolato * ProfonditaVolume;
			}
		}

		//Stampa Elenco Articoli
		internal void Stampa()
		{
			// Resets the print options before opening the print page. Order is "C" and no
			// item-type filter is set. Additional description, barcode, bill of materials and
			// stock are off, and purchase price is on.
			Ordinamento = "C";
			swDescrizioneAggiuntiva = false;
			swStampaBarcode = false;
			swStampaDistintaBase = false;
			StampaTipoArticolo = null;
			swStampaGiacenza = false;
			swStampaPrezzoAcquisto = true;
			InfoPage.VediPage<UCArticoliStampa>(ListaUC, this);
		}
	}
}
