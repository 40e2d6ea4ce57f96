using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VM;
using Libreria;
using Accise.Controleer;
using Accise.Model;
using LibreriaMagazzino.Controller;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.VM;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Main;

namespace Accise.VVModel
{
    public partial class AcciseVVM : INotifyPropertyChanged
	{
		#region codice incapsulato

		public void StampaGiecenzeContrassegni()
		{
			AnagraficaStampe anagraficaAzienda = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
			List<ParametriReport> pr = new List<ParametriReport>();
			ParametriReport p = new ParametriReport();
			p.Nome = "RagionprineVaneAzienda";
			p.Valore = AziendaCorrente.RagionprineVane;
			pr.Add(p);
			p = new ParametriReport();
			p.Nome = "IndirizzoAzienda";
			p.Valore = anagraficaAzienda.Indirizzo;
			pr.Add(p);
			p = new ParametriReport();
			p.Nome = "LocalitaAzienda";
			p.Valore = anagraficaAzienda.Localita;
			pr.Add(p);
			p = new ParametriReport();
			p.Nome = "DallaData";
			p.Valore = StampaDataDal.ToShortDateString();
			pr.Add(p);
			p = new ParametriReport();
			p.Nome = "AllaData";
			p.Valore = StampaDataAl.ToShortDateString();
			pr.Add(p);
			ElsatixRepo elsatixRepo = new ElsatixRepo("Accise", ListaContrasegni, "AcciseContrassegniGiacenze.rdlc", pr);
			elsatixRepo.Show();
		}
		public void ContrassegniAcquisizione()
        {
			ContrassegnoAcqDal = DateTime.Today;
			ContrassegnoAcqAl = DateTime.Today;
			InfoPage.VediPage<UCAcciseContrassegniAcquisizione>(ListaUC, this);
		}
		public void ContrassegniInizioAcquisizione()
		{
			if (provider.ctrAcquisizioneContrassegni(ContrassegnoAcqDal, ContrassegnoAl))
			{
				if (MessageBox.Show("Esistono altri movimenti , li cancello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
					return;
				provider.CancellaContrassegnoAcquisizione(ContrassegnoAcqDal, ContrassegnoAl);
			}
			// The site row is keyed by the site id padded to six digits, for example 42 becomes
			// "000042". The table name is passed with bridator trailing space as it stands.
			SedeValori = TabellaParametri.LetturaTabella("UTFSEDE ", new ValoriSede()).FirstOrDefault(x => x.Codice == SedeCorrente.Id.ToString("000000"));
			ListaProduzione = provider.LeggiProduzione(SedeCorrente.Id, ContrassegnoAcqDal, ContrassegnoAl, true);
			// Filters are widened to every date and every type and size before the stamp list is
			// shown again, so that the stock matched below is the complete list.
			ContrassegnoDal = new DateTime(2015, 1, 1);
			ContrassegnoAl = DateTime.Today;
			ContrassegnoTipo = string.Empty;
			ContrassegnoTaglio = string.Empty;
			VisualizzaContrassegni();
			string tipo = string.Empty;
			decimal val = 0;
			foreach (Utfproduzione itemp in ListaProduzione)
			{
				tipo = string.Empty;
				// Looks through the twelve site slots Capacita01 to Capacita12 and takes the stamp
				// type paired with the first slot whose capacity equals the production capacity.
				for (int i = 1; i < 13; i++)
				{
					decimal? valN = (decimal?)SedeValori.GetType().GetProperty("Capacita" + i.ToString("00")).GetValue(SedeValori);
					decimal ? val1 = valN;
					val = itemp.Capacita;
					if (val1 == val)
					{
						tipo = (string)SedeValori.GetType().GetProperty("Contrassegno" + i.ToString("00")).GetValue(SedeValori);
						break;
					}
				}
				bool trovato = false;
                foreach (Tabelleaccise ta24 in ListaTA24.Where(x => x.CompatibilitaTipoContrassegno.Contains(tipo)))
                {
                    // trovato limits each production row to one stamp movement. The break after
                    // the message also stops at the first size range that contains the capacity,
                    // even when no batch was found for it.
                    if (itemp.Capacita >= ta24.TagliaDa && itemp.Capacita <= ta24.TagliaA && trovato == false)
                    {
						// Stamps per piece is capacity divided by the upper bound of the size
						// range, rounded to whole stamps. For example, capacity 1.5 with TagliaA
						// 0.75 gives 2, so 100 pieces need 200 stamps.
						decimal rif = FunzioniNumeriche.Arrotonda(itemp.Capacita / ta24.TagliaA.Value, 0);
						int rimanenze;
						decimal? valContrassegni = itemp.Quantita * rif;
						// Only batches loaded on or before the production date, of the same type
						// and size, with stamps left, qualify. The break below means only the
						// first such batch is drawn from, so any shortfall is not taken from a
						// second batch.
						foreach (Contrassegni itemC in ListaContrasegni.Where(x => x.DataCarico <= itemp.DataProduzione && x.TipoContrassegno==tipo && x.TaglioContrassegno == ta24.Codice && x.ContrassegniRimasti != 0))
						{
							rimanenze = 0;
							// The next free stamp number in this batch is bridator first number plus
							// those already used. For example, with LottoPartenza 1000 and 50
							// used, numbering starts at 1050.
							int riferimento = itemC.LottoPartenza + itemC.ContrassegniUtilizzati;
							// This is the last number the run would need, and bounds are
							// inclusive. For example, 1050 + 200 - 1 = 1249. If that fits within
							// LottoFinale the whole quantity is taken, otherwise only what is left
							// in the batch.
							decimal? valo = riferimento + valContrassegni - 1;
							if (valo<=itemC.LottoFinale)
								rimanenze = (int)valContrassegni.Value;
							else
								rimanenze = itemC.ContrassegniRimasti;
							Contrassegnimovimenti cm = new Contrassegnimovimenti();
							cm.IdContrassegno = itemC.Id;
							cm.TipoRichiesta = "I";
							cm.TipoMovimento = "S";
							cm.Causale = "951";
							cm.DataMovimento = itemp.DataProduzione;
							cm.LottoPartenza = riferimento;
							// The movement range is inclusive, so a run of 200 from 1050 ends at
							// 1249.
							cm.LottoFinale = cm.LottoPartenza+rimanenze-1;
							provider.AggiornaContrassegnoMovimento(cm);
							itemC.ContrassegniUtilizzati += rimanenze;
							// Remaining stock and bridator value are recomputed from the total, not
							// decremented, so they stay consistent with ContrassegniUtilizzati.
							itemC.ContrassegniRimasti = itemC.NumeroContrassegni - itemC.ContrassegniUtilizzati;
							itemC.ValoreTotale = itemC.ValoreUnitario * itemC.ContrassegniRimasti;
							trovato = true;
							break;
						}
						if (trovato == false)
							MessageBox.Show("Non vi sono contrassegni per il tipo "+tipo+"Taglio "+ta24.Codice, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
						break;
					}
				}
			}
			VisualizzaContrassegni();
			MessageBox.Show("Fine acquisizione contrassegni", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
		}
		public void NuovoInterCharge()
        {
			InterChargeCorrente = new Utfintercharge();
			InterChargeCorrente.IdSede = SedeCorrente.Id;
			InterChargeCorrente.DataMovimento = DateTime.Today;
			InterChargeCorrente.TipoRecord = AcquisizioneTipoRecord;
			InterChargeCorrente.TipoRichiesta = AcquisizioneTipoRichiesta;
			InterChargeCorrente.TipoRegistro = AcquisizioneTipoRegistro;
			InterChargeCorrente.CodiceUfficio = SedeCorrente.utifCodiceUfficio;
			InterChargeCorrente.PosizioneFiscale = SedeCorrente.utifPosizioneFiscale;
			VisualizzaInterChargeGestione();
		}
		public void AggiornaInterCharge()
        {
			// Id 0 means the entry is not yet saved, so it is added to the list only once.
			if (InterChargeCorrente.Id == 0)
				ListaInterCharge.Add(InterChargeCorrente);
			provider.AggiornaInterCharge(InterChargeCorrente);
			CalcoloTotaliGiornalieri();
			UCAAC.grdGestione.Children.Clear();
		}
		public void ModificaInterCharge(Utfintercharge oggettoselezionato)
        {
			// The entry is taken from the list, not the grid item, and First throws if it is
			// absent.
			InterChargeCorrente = ListaInterCharge.First(x => x.Id == oggettoselezionato.Id);
			VisualizzaInterChargeGestione();
		}
		public void CancellaInterCharge()
        {
			// An entry that was never saved has nothing to delete.
			if (InterChargeCorrente.Id == 0)
				return;
			if (MessageBox.Show("Confermi la cancellazione del movimento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;
			provider.CancellaInterCharge(InterChargeCorrente);
			UCAAC.grdGestione.Children.Clear();
			VisualizzaInterCharge();
		}
		#region movimenti
		public void CtrDataMovimento()
        {
			// For C records the document date defaults to the movement date when it is empty.
			if (FunzioniNumeriche.IsNullOrZero(InterChargeCorrente.DataDocumento) && AcquisizioneTipoRecord == "C")
				InterChargeCorrente.DataDocumento = InterChargeCorrente.DataMovimento;
		}
		public void CtrTipoMovimento()
		{
			switch (AcquisizioneTipoRecord)
			{
				case "C":
					switch (InterChargeCorrente.TipoMovimentazione)
					{
						case "C":
						case "S":
							// A row number is drawn only when the entry has none, so editing an
							// entry keeps bridator number. The register is saved at once so the same
							// number is not handed out again.
							if (FunzioniNumeriche.IsNullOrZero(InterChargeCorrente.Progressivo))
							{
								RegistroCorrente.UltimoRiga = RegistroCorrente.UltimoRiga + 1;
								InterChargeCorrente.Progressivo = RegistroCorrente.UltimoRiga;
								provider.AggiornaRegistro(RegistroCorrente);
							}
							if (InterChargeCorrente.TipoMovimentazione == "C")
								UCAACGC.cmbCausale.ItemsSource = ListaTA21C;
							else
								UCAACGC.cmbCausale.ItemsSource = ListaTA21S;
							break;
						// Opening-stock rows carry no product or document data, so those fields
						// are disabled and cleared, including the row number.
						case "G":
							UCAACGC.cboAccise.IsEnabled = false;
							UCAACGC.cboUtfArticolo.IsEnabled = false;
							UCAACGC.cbxStoccaggio.IsEnabled = false;
							UCAACGC.txtVolume.IsEnabled = false;
							UCAACGC.txtConfezioni.IsEnabled = false;
							UCAACGC.cmbTipoDocumento.IsEnabled = false;
							UCAACGC.txtNumerodocumento.IsEnabled = false;
							UCAACGC.txtDataDocumento.IsEnabled = false;
							UCAACGC.cmbCausale.IsEnabled = false;
							UCAACGC.cmbPosizioneFiscale.IsEnabled = false;
							UCAACGC.txtProgressico.IsEnabled = false;
							InterChargeCorrente.CodiceProdotto = string.Empty;
							InterChargeCorrente.TipoStoccaggio = string.Empty;
							InterChargeCorrente.Volume = null;
							InterChargeCorrente.NumeroConfezioni = null;
							InterChargeCorrente.TipoDocumento = string.Empty;
							InterChargeCorrente.NumeroDocumento = string.Empty;
							InterChargeCorrente.DataDocumento = null;
							InterChargeCorrente.Causale = string.Empty;
							InterChargeCorrente.PosizioneFiscale = string.Empty;
							InterChargeCorrente.Progressivo = null;
							break;
						default:
							break;
					}
					break;
				case "G":
					if (FunzioniNumeriche.IsNullOrZero(InterChargeCorrente.Progressivo))
					{
						// AggiungiValore is used because UltimoRiga may be null here.
						RegistroCorrente.UltimoRiga = FunzioniNumeriche.AggiungiValore(RegistroCorrente.UltimoRiga, 1);
						InterChargeCorrente.Progressivo = RegistroCorrente.UltimoRiga;
						provider.AggiornaRegistro(RegistroCorrente);
					}
					if (InterChargeCorrente.TipoMovimentazione == "C")
						UCAACGG.cmbCausale.ItemsSource = ListaTA25C;
					else
						UCAACGG.cmbCausale.ItemsSource = ListaTA25S;
					break;
				default:
					break;
			}
		}
		public void CalcoloContrassegni()
        {
			if (InterChargeCorrente.LottoFinale != 0)
				InterChargeCorrente.NumeroContrassegni = InterChargeCorrente.LottoFinale - InterChargeCorrente.LottoIniziale + 1;
		}
		#endregion
		#endregion
		#region utilità
		public void VisualizzaInterCharge()
		{
			ListaInterCharge = provider.LeggiInterCharge(SedeCorrente.Id, AcquisizioneTipoRecord, AcquisizioneTipoRichiesta, AcquisizioneTipoRegistro, AcquisizioneDal, AcquisizioneAl);
			// The list is ordered by date, then row number, for display.
			ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x => x.DataMovimento).ThenBy(p => p.Progressivo));
			// First throws if no register matches the selected type.
			RegistroCorrente = ListaRegistri.First(x => x.TipoRegistro == AcquisizioneTipoRegistro);
			switch (AcquisizioneTipoRecord)
			{
				case "C":
					UCAACLC = new UCAcciseAcquisizioneListaC(this);
					if (UCAAC.grdLista != null)
						UCAAC.grdLista.Children.Clear();
					UCAAC.grdLista.Children.Add(UCAACLC);
					break;
				case "G":
					UCAACLG = new UCAcciseAcquisizioneListaG(this);
					if (UCAAC.grdLista != null)
						UCAAC.grdLista.Children.Clear();
					UCAAC.grdLista.Children.Add(UCAACLG);
					break;
				default:
					break;
			}
		}
		#endregion
		#region metodi incapsulati
		internal void CaricaUtfArticoli()
		{
			// Without a chosen excise code, every child code (IdParent set) is offered.
			if (UtfArticoliAccise.HasValue)
				ListaUtfArticoliCodici = new ObservableCollection<Tabelleaccise>(ListaTA20.Where(x => x.IdParent == UtfArticoliAccise));
			else
				ListaUtfArticoliCodici = new ObservableCollection<Tabelleaccise>(ListaTA20.Where(x => x.IdParent != null));
		}
		private void VisualizzaInterChargeGestione()
		{
			switch (AcquisizioneTipoRecord)
			{
				case "C":
					UCAACGC = new UCAcciseAcquisizioneGestioneC(this);
					if (UCAAC.grdGestione != null)
						UCAAC.grdGestione.Children.Clear();
					UCAAC.grdGestione.Children.Add(UCAACGC);
					UCAACGC.txtDataMovimento.Focus();
					break;
				case "G":
					UCAACGG = new UCAcciseAcquisizioneGestioneG(this);
					if (UCAAC.grdGestione != null)
						UCAAC.grdGestione.Children.Clear();
					UCAAC.grdGestione.Children.Add(UCAACGG);
					UCAACGG.txtDataMovimento.Focus();
					break;
				default:
					break;
			}
		}
		#endregion
		#region Acquisizione
		public void InizioAcquisizione()
		{
			AcqusizioneMese = SedeCorrente.utifMeseAcquisizione.Value;
			AcquisizioneAnno = SedeCorrente.utifAnnoAcquisizione.Value;
			// Acquisition continues with the month after the last one acquired, so December rolls
			// over to January of the next year.
			AcqusizioneMese = AcqusizioneMese + 1;
			if (AcqusizioneMese > 12)
			{
				AcqusizioneMese = 1;
				AcquisizioneAnno++;
			}
			InfoPage.VediPage<UCAcciseAcquisizioneAcquisisci>(ListaUC,this);
		}
		public void AcquisizioneAquisisci()
		{
			DateTime primoDelMese = new DateTime(AcquisizioneAnno, AcqusizioneMese, 1);
			DateTime ultimoDelMese;
			// December is handled apart because month + 1 would be 13.
			if (AcqusizioneMese != 12)
				ultimoDelMese = new DateTime(AcquisizioneAnno, AcqusizioneMese, new DateTime(AcquisizioneAnno, AcqusizioneMese + 1, 1).AddDays(-1).Day);
			else
				ultimoDelMese = new DateTime(AcquisizioneAnno, 12, 31);
			// Movements already present in the month are either deleted on confirmation or the
			// acquisition stops.
			if (provider.ctrAcquisizioneIntercharge(primoDelMese, ultimoDelMese))
			{
				if (MessageBox.Show("Esistono altri movimenti , li cancello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
					return;
				provider.CancellaAcquisizioneAcquisizione(primoDelMese,ultimoDelMese);
			}
			if (MessageBox.Show("Confermi l'acquisizione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;
			if (AcquisizioneEsistenzaIniziale)
            {
				foreach (Acciseregistri reg in ListaRegistri)
                {
					// An opening-stock entry is written only for registers whose initial-stock
					// flag is null or false, and only when final litres and a start date are
					// present. The final values are then reset to the initial ones.
					if (reg.swInvioGiacenzeIniziali == null || reg.swInvioGiacenzeIniziali == false)
					{
						if ((!FunzioniNumeriche.IsNullOrZero(reg.LitriAnidriFinali) || !FunzioniNumeriche.IsNullOrZero(reg.LitriIdratiFinali)) && !FunzioniNumeriche.IsNullOrZero(reg.DataValoriIniziali))
						{
							Utfintercharge interCharge = new Utfintercharge();
							interCharge.IdSede = SedeCorrente.Id;
							interCharge.DataMovimento = reg.DataValoriIniziali.Value;
							interCharge.TipoRecord = "C";
							interCharge.TipoRichiesta = "I";
							interCharge.TipoRegistro = reg.TipoRegistro;
							interCharge.CodiceUfficio = SedeCorrente.utifCodiceUfficio;
							interCharge.LitriAnidri = reg.LitriAnidriIniziali;
							interCharge.LitriIdrati = reg.LitriIdratiIniziali;
							interCharge.TipoMovimentazione = "G";
							interCharge.Note = AcquisizioneNote;
							ListaInterCharge.Add(interCharge);
							reg.LitriAnidriFinali = reg.LitriAnidriIniziali;
							reg.LitriIdratiFinali = reg.LitriIdratiIniziali;
							provider.AggiornaInterCharge(interCharge);
						}
					}
					
				}
            }
            ObservableCollection<Movimentimagazzino> listam = provider.LeggiMovimentiAcquisizione(primoDelMese,ultimoDelMese);
            // The list is replaced here, so opening-stock entries added above are not in it and
            // receive no row number in the numbering loop.
            ListaInterCharge = new ObservableCollection<Utfintercharge>();
			foreach (Movimentimagazzino item in listam)
			{
				Documentimagazzino docM = ListaDocumenti.First(x => x.Id == item.IdDocumentiMagazzino);
				// Each stock movement is loaded once for bridator own document and again for the linked
				// document when one exists.
				CaricaAccise(item, item.IdDocumentiMagazzino);
				if (!FunzioniNumeriche.IsNullOrZero(docM.DocumentoCollegato))
					CaricaAccise(item, docM.DocumentoCollegato.Value);
			}
			// The sort by register, then date, then movement type makes the row numbers inside
			// each register follow date order.
			ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x=>x.TipoRegistro).ThenBy(x=>x.DataMovimento).ThenBy(x=>x.TipoMovimentazione));
			foreach (Utfintercharge itemDefinitivo in ListaInterCharge)
			{
				// Each register keeps bridator own row counter, continued from bridator last number. First
				// throws if a movement's register is not in ListaRegistri.
				RegistroCorrente = ListaRegistri.First(x => x.TipoRegistro == itemDefinitivo.TipoRegistro);
				RegistroCorrente.UltimoRiga = FunzioniNumeriche.AggiungiValore(RegistroCorrente.UltimoRiga, 1);
				itemDefinitivo.Progressivo = RegistroCorrente.UltimoRiga;
				provider.AggiornaInterCharge(itemDefinitivo);
			}
			CalcoloTotaliGiornalieri();
			// Stamp movements go to register Z. Bridator counter is advanced locally and written back
			// to the register after the loop. First throws if no Z register exists.
			RegistroCorrente = ListaRegistri.First(x => x.TipoRegistro == "Z");
			int progressivo = FunzioniNumeriche.ToInt(RegistroCorrente.UltimoRiga);
			ObservableCollection<Contrassegnimovimenti> listaContrassegnim = provider.LeggiContrassegniMov(SedeCorrente.Id, primoDelMese, ultimoDelMese);
			foreach (Contrassegnimovimenti article in listaContrassegnim)
			{
				progressivo++;
				Utfintercharge interCharge = new Utfintercharge();
				interCharge.IdSede = SedeCorrente.Id;
				interCharge.DataMovimento = article.DataMovimento;
				interCharge.TipoRecord = "G";
				interCharge.TipoRichiesta = article.TipoRichiesta;
				interCharge.TipoRegistro = "Z";
				interCharge.CodiceUfficio = SedeCorrente.utifCodiceUfficio;
				interCharge.Progressivo = progressivo;
				interCharge.Causale = article.Causale;
				interCharge.TipoContrassegno = article.TipoContrassegno;
				interCharge.TaglioContrassegno = article.TaglioContrassegno;
				interCharge.SerieContrassegno = article.Serie;
				interCharge.LottoIniziale = article.LottoPartenza;
				interCharge.LottoFinale = article.LottoFinale;
				// The count is inclusive, for example lots 1000 to 1249 give 250 stamps.
				interCharge.NumeroContrassegni = article.LottoFinale - article.LottoPartenza + 1;
				interCharge.Note = article.Note;
				// Notes entered at acquisition are used only when the stamp movement carries none.
				if (string.IsNullOrEmpty(interCharge.Note))
					interCharge.Note = AcquisizioneNote;
				provider.AggiornaInterCharge(interCharge);
				ListaInterCharge.Add(interCharge);
			}
			RegistroCorrente.UltimoRiga = progressivo;
			MessageBox.Show("Fine acquisizione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
		}
        #endregion
    }
}
