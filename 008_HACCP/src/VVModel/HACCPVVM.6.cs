using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using HACCP.DataAccess;
using HACCP.Model;
using Libreria;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System;
using System.Linq;
using System.Drawing.Printing;
using System.Windows;
using System.Collections.ObjectModel;
using LibreriaMagazzino;
using System.Collections.Generic;
using System.Drawing;
using Main;
using System.IO;
namespace HACCP.VVModel
{
	public partial class HACCPVVM : ZENRELORModel
	{
		internal void CercaMovimentoArticolo()
		{
			// The lookup needs article, deposit and lot all set. If any is missing the method does
			// nothing and swMovimento keeps bridator previous value.
			if ((FunzioniNumeriche.IsNullOrZero(this.Cra.IdArticolo) ? 0 : (FunzioniNumeriche.IsNullOrZero(this.IdDepositoAbbattimento) ? 0 : (!(string.IsNullOrEmpty(this.LottoAbbattimento)) ? 1 : 0))) == 0)
			{
			}
			else
			{
				this.swMovimento = false;
				this.MovimentoArticolo = this.provider.Leggimovimento(this.Cra.IdArticolo.Value, this.IdDepositoAbbattimento.Value, this.LottoAbbattimento);
				bool flag = this.MovimentoArticolo != null;
				if (flag)
				{
					this.swMovimento = true;
				}
			}
		}

		internal void AggiornaAbbattimentoStoccaggio()
		{
			// Same three-field guard as the lookup. Without it the provider would be handed a
			// movement that was never read for the current selection.
			if ((FunzioniNumeriche.IsNullOrZero(this.Cra.IdArticolo) ? 0 : (FunzioniNumeriche.IsNullOrZero(this.IdDepositoAbbattimento) ? 0 : (!(string.IsNullOrEmpty(this.LottoAbbattimento)) ? 1 : 0))) == 0)
			{
			}
			else
			{
				this.provider.AggiornaAbbattimentoStoccaggio(this.MovimentoArticolo);
				// The sheet is printed before the selection is cleared, because
				// StampaAbbattimentoStoccaggio rechecks the same three fields and reads
				// LottoAbbattimento for the lot line.
				this.StampaAbbattimentoStoccaggio();
				// Clearing the deposit and lot makes the guards fail, so a repeated save or print
				// does nothing until a new movement is looked up.
				this.IdDepositoAbbattimento = null;
				this.LottoAbbattimento = string.Empty;
				this.MovimentoArticolo = null;
				this.swMovimento = false;
			}
		}

		public void StampaAbbattimentoStoccaggio()
		{
			if ((FunzioniNumeriche.IsNullOrZero(this.Cra.IdArticolo) ? 0 : (FunzioniNumeriche.IsNullOrZero(this.IdDepositoAbbattimento) ? 0 : (!(string.IsNullOrEmpty(this.LottoAbbattimento)) ? 1 : 0))) == 0)
			{
			}
			else
			{
				// The lines are rebuilt from scratch on every call. PrintTextFileHandler and
				// XlsStampaProduzione take their text from this collection.
				this.RighiStampaProduzione = new ObservableCollection<string>();
				// The movement is reread by Id so that quantity and packs come from the stored
				// record. The heading fields still come from the in-memory movement.
				Movimentimagazzinoarticoli movimentimagazzinoarticoli = this.provider.LeggiMovimento(this.movimentoarticolo.Id);
				string text = string.Empty;
				text = "=======================================";
				this.RighiStampaProduzione.Add(text);
				text = "Scheda abbattimento/stoccaggio : ";
				this.RighiStampaProduzione.Add(text);
				text = "=======================================";
				this.RighiStampaProduzione.Add(text);
				Articoli articoli = ArchiviProvider.GetArticolo(movimentimagazzinoarticoli.IdArticolo.Value);
				text = FunzioniStringhe.PadRight(articoli.Descrizione, 40);
				this.RighiStampaProduzione.Add(text);
				text = "Data : " + this.movimentoarticolo.DataDocumento.ToShortDateString() + " Nr. : " + this.movimentoarticolo.NumeroDocumento.Trim();
				this.RighiStampaProduzione.Add(text);
				text = this.movimentoarticolo.RagionprineVane;
				this.RighiStampaProduzione.Add(text);
				text = "=======================================";
				this.RighiStampaProduzione.Add(text);
				text = "  Quantità : " + movimentimagazzinoarticoli.Quantita.ToString();
				text = text + "  - Colli : " + movimentimagazzinoarticoli.NumeroColli.ToString();
				this.RighiStampaProduzione.Add(text);
				text = "  Lotto: " + this.LottoAbbattimento;
				this.RighiStampaProduzione.Add(text);
				bool value = this.movimentoarticolo.DataAbbattimento.HasValue;
				if (value)
				{
					text = "Data abbattimento :" + this.movimentoarticolo.DataAbbattimento.Value.ToShortDateString();
					this.RighiStampaProduzione.Add(text);
					// The duration line is added only when a duration is set, and the temperature
					// is appended to it only then. A temperature without a duration is not
					// printed.
					bool flag = !(FunzioniNumeriche.IsNullOrZero(this.movimentoarticolo.DurataAbbattimento));
					if (flag)
					{
						text = "Durata abbattimento :" + this.movimentoarticolo.DurataAbbattimento.Value.ToString().Trim() + "'";
						bool flag2 = !(FunzioniNumeriche.IsNullOrZero(this.movimentoarticolo.Temperatura));
						if (flag2)
						{
							// The minus sign is fixed in the text, so the stored value is printed
							// as a temperature below zero. For example, 18 prints as "-18°".
							text = text + " - Temp.:-" + this.movimentoarticolo.Temperatura.Value.ToString("00").Trim() + "°";
						}
						this.RighiStampaProduzione.Add(text);
					}
					bool flag3 = !(FunzioniNumeriche.IsNullOrZero(this.movimentoarticolo.IdTecnicoFirma));
					if (flag3)
					{
						// First throws if the signing technician is not in ListaTecnici.
						Tecnici tecnici = this.ListaTecnici.First((Tecnici x) => x.Id == this.movimentoarticolo.IdTecnicoFirma);
						text = "Rilevatore :" + tecnici.RagionprineVane.Trim();
						this.RighiStampaProduzione.Add(text);
					}
				}
				bool value2 = this.movimentoarticolo.DataStoccaggio.HasValue;
				if (value2)
				{
					text = "Data stoccaggio : " + this.movimentoarticolo.DataStoccaggio.Value.ToShortDateString();
					this.RighiStampaProduzione.Add(text);
				}
				// Zero copies is taken as one, so a print always produces at least one sheet.
				bool flag4 = this.CopieSchedaProduzione == 0;
				if (flag4)
				{
					this.CopieSchedaProduzione = 1;
				}
				bool flag5 = !this.swXlsProduzione;
				if (flag5)
				{
					bool flag6 = !string.IsNullOrEmpty(this.NomeStampanteProduzione);
					if (flag6)
					{
						// Each copy is a separate one-page print job with Copies set to 1, so the
						// copy count comes only from this loop.
						for (int i = 0; i < this.CopieSchedaProduzione; i++)
						{
							this.printFont = new Font("Courier NEW", 8f, System.Drawing.FontStyle.Bold);
							PrintDocument printDocument = new PrintDocument();
							printDocument.PrintPage += this.PrintTextFileHandler;
							printDocument.PrinterSettings.PrinterName = this.NomeStampanteProduzione;
							printDocument.PrinterSettings.Copies = 1;
							printDocument.Print();
						}
					}
				}
				else
				{
					this.XlsStampaProduzione();
				}
			}
		}

		internal void StampaXlsAbbattimentoStoccaggio()
		{
			// The flag is set here and never reset in this method, so later prints in the same
			// session keep going to the spreadsheet.
			this.swXlsProduzione = true;
			this.StampaAbbattimentoStoccaggio();
		}

		internal void ElencoAbbattimento()
		{
			this.AnnoCorrente = DateTime.Now.Year;
			this.MeseCorrente = DateTime.Now.Month;
			this.swPeriodo = Visibility.Hidden;
			WPFHACCPPeriodo wpfhaccpPeriodo = new WPFHACCPPeriodo(this);
			wpfhaccpPeriodo.ShowDialog();
			// A dialog closed without a result counts as confirmed. Only an explicit false cancels
			// the report.
			bool value = !wpfhaccpPeriodo.DialogResult.HasValue || wpfhaccpPeriodo.DialogResult.Value;
			if (!value)
			{
			}
			else
			{
				this.ListaAbbattimento = this.provider.ElencoAbbattimento(this.AnnoCorrente, this.MeseCorrente);
				bool flag = this.ListaAbbattimento == null || this.ListaAbbattimento.Count<ElencoAbbattimento>() == 0;
				if (!flag)
				{
					using (IEnumerator<ElencoAbbattimento> enumerator = this.ListaAbbattimento.GetEnumerator())
					{
						while (enumerator.MoveNext())
						{
							ElencoAbbattimento elencoAbbattimento = enumerator.Current;
							// For each report row the lot stock of bridator article and deposit is
							// read. Rows whose lot and expiry match a lot with zero stock get an
							// end-of-use date from the provider. Lots that still have stock keep
							// DataFineUtilizzo unset.
							ObservableCollection<EsistenzaMovimentazionearticoli> esistenzaScadenzaLottiMatricola = Lotti.GetEsistenzaScadenzaLottiMatricola(elencoAbbattimento.IdArticolo, elencoAbbattimento.IdDeposito);
							foreach (EsistenzaMovimentazionearticoli esistenzaMovimentazionearticoli in esistenzaScadenzaLottiMatricola)
							{
								bool flag2 = elencoAbbattimento.IdArticolo == esistenzaMovimentazionearticoli.IdArticolo && elencoAbbattimento.IdDeposito == esistenzaMovimentazionearticoli.IdDeposito && elencoAbbattimento.Lotto == esistenzaMovimentazionearticoli.Lotto && elencoAbbattimento.DataScadenza == esistenzaMovimentazionearticoli.DataScadenza;
								if (flag2)
								{
									bool flag3 = esistenzaMovimentazionearticoli.Esistenza == decimal.Zero;
									if (flag3)
									{
										ElencoAbbattimento elencoAbbattimento2 = elencoAbbattimento;
										elencoAbbattimento2.DataFineUtilizzo = new DateTime?(this.provider.DataFineUtilizzo(elencoAbbattimento.DataDocumento, elencoAbbattimento.IdArticolo, elencoAbbattimento.IdDeposito.Value, elencoAbbattimento.Lotto));
									}
								}
							}
						}
					}
					AnagraficaStampe anagraficaStampe = GestioneAnagrafica.Varie.GetAnagrafica(this.AziendaCorrente.IdAnagrafica);
					List<ParametriReport> list = new List<ParametriReport>();
					ParametriReport item = new ParametriReport
					{
						Nome = "RagionprineVaneAzienda",
						Valore = this.AziendaCorrente.RagionprineVane
					};
					list.Add(item);
					ParametriReport item2 = new ParametriReport
					{
						Nome = "IndirizzoAzienda",
						Valore = anagraficaStampe.Indirizzo
					};
					list.Add(item2);
					ParametriReport item3 = new ParametriReport
					{
						Nome = "LocalitaAzienda",
						Valore = anagraficaStampe.Localita
					};
					list.Add(item3);
					ParametriReport parametriReport = new ParametriReport();
					parametriReport.Nome = "Periodo";
					ParametriReport parametriReport2 = parametriReport;
					string str = this.MeseCorrente.ToString("00");
					string str2 = "/";
					int num = this.AnnoCorrente;
					// The period is shown as month/year, for example 3 and 2024 give "03/2024".
					parametriReport2.Valore = str + str2 + num.ToString("0000");
					list.Add(parametriReport);
					// The report rows are sorted by chilling date after the end-of-use dates are
					// filled in.
					this.ListaAbbattimento = new ObservableCollection<ElencoAbbattimento>(from x in this.ListaAbbattimento
						orderby x.DataAbbattimento
						select x);
					ElsatixRepo elsatixRepo = new ElsatixRepo("HACCP", this.ListaAbbattimento, "HACCPAbbattimento.rdlc", list);
					elsatixRepo.Show();
				}
			}
		}

		internal void CaricaInizialeScadenzearticoli()
		{
			this.swScadenzaArticolo = false;
			this.swManutenzione = false;
			this.ArticoloScadenza = null;
			this.ManutenzioneArticolo = null;
			this.CraScadenza = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			// UCHSA can be null when this runs before the control exists, so only the state is
			// reset in that case and the list is still loaded.
			bool flag = this.UCHSA != null;
			if (flag)
			{
				this.UCHSA.btnAggiornaScadenza.IsEnabled = false;
				this.UCHSA.btnCancellaScadenza.IsEnabled = false;
				this.UCHSA.CraScadenza.DataContext = this.CraScadenza;
				this.UCHSA.CraScadenza.AggiornaDataContext();
				this.UCHSA.btnNuovoManutenzione.IsEnabled = false;
				this.UCHSA.btnAggiornaManutenzione.IsEnabled = false;
				this.UCHSA.btnCancellaManutenzione.IsEnabled = false;
			}
			this.LeggiScadenzeArticoli();
		}

		public void LeggiScadenzeArticoli()
		{
			this.ListaArticoliScadenze = this.provider.LeggiScadenzeArticoli(this.CraScadenzaFiltro.IdArticolo, this.swScadenzeScadute, this.swScadenzeChiuse, this.DataInizioScadenze, this.DataFineScadenze);
		}

		internal void NuovaScadenzaArticoli()
		{
			this.ArticoloScadenza = new Articoliscadenze();
			this.swScadenzaArticolo = true;
			this.CraScadenza = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			this.UCHSA.CraScadenza.IsEnabled = true;
			this.UCHSA.btnAggiornaScadenza.IsEnabled = true;
			this.UCHSA.CraScadenza.DataContext = this.CraScadenza;
			this.UCHSA.CraScadenza.AggiornaDataContext();
			this.UCHSA.btnNuovoManutenzione.IsEnabled = false;
			this.UCHSA.btnAggiornaManutenzione.IsEnabled = false;
			this.UCHSA.btnCancellaManutenzione.IsEnabled = false;
			this.swManutenzione = false;
			this.ManutenzioneArticolo = null;
			this.UCHSA.CraScadenza.Focus();
		}

		internal void AggiungiIntervento()
		{
			TipiInterventi tipiInterventi = new TipiInterventi();
			tipiInterventi.TipoTabella = "TIPINT";
			InputBox inputBox = new InputBox("Nuovo intervento", TipoTexbox.Stringa, 50);
			inputBox.ShowDialog();
			// An empty input adds no intervention type. The new type is saved before it is
			// appended to the shared list.
			bool flag = !string.IsNullOrEmpty(inputBox.Valore.ToString());
			if (flag)
			{
				tipiInterventi.Descrizione = inputBox.Valore.ToString();
				this.provider.AggiornaTipoIntervento(tipiInterventi);
				this.ElencoInterventi.Add(tipiInterventi);
			}
		}

		internal void CancellaTipoIntervento()
		{
			// Zero means no intervention type is selected on the current deadline. After deleting,
			// the list is reloaded from the provider, not edited in place.
			bool flag = this.articoloscadenza.IdTipoIntervento == 0;
			if (!flag)
			{
				this.provider.CancellaTipoIntervento(this.articoloscadenza.IdTipoIntervento);
				this.ElencoInterventi = this.provider.LeggiInterventi();
			}
		}

		internal void AggiornaScadenzaArticolo()
		{
			bool flag = FunzioniNumeriche.IsNullOrZero(this.CraScadenza.IdArticolo);
			if (flag)
			{
				MessageBox.Show("Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
				this.UCHSA.CraScadenza.Focus();
			}
			else
			{
				this.ArticoloScadenza.IdArticolo = this.CraScadenza.IdArticolo.Value;
				this.provider.AggiornaScadenzaArticolo(this.ArticoloScadenza);
				this.CaricaInizialeScadenzearticoli();
			}
		}

		internal void RichiamoScadenzaArticoli(Articoliscadenze oggettoscelto)
		{
			this.ArticoloScadenza = new Articoliscadenze();
			// The chosen row is copied into a new object, so edits go to the copy until they are
			// saved.
			GestioneDB.CopiaProprieta<Articoliscadenze, Articoliscadenze>(oggettoscelto, this.ArticoloScadenza);
			this.CraScadenza = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			this.CraScadenza.IdArticolo = new int?(this.ArticoloScadenza.IdArticolo);
			this.swScadenzaArticolo = true;
			this.UCHSA.btnCancellaScadenza.IsEnabled = true;
			this.UCHSA.btnAggiornaScadenza.IsEnabled = true;
			this.UCHSA.CraScadenza.DataContext = this.CraScadenza;
			this.UCHSA.CraScadenza.AggiornaDataContext();
			this.UCHSA.btnNuovoManutenzione.IsEnabled = true;
			this.LeggiManutenzioniArticolo();
			// A deadline with a linked maintenance can only be updated or deleted. "New" is
			// enabled only when none is linked.
			bool flag = this.ManutenzioneArticolo != null;
			if (flag)
			{
				this.swManutenzione = true;
				this.UCHSA.btnNuovoManutenzione.IsEnabled = false;
				this.UCHSA.btnAggiornaManutenzione.IsEnabled = true;
				this.UCHSA.btnCancellaManutenzione.IsEnabled = true;
			}
			else
			{
				this.swManutenzione = false;
				this.UCHSA.btnNuovoManutenzione.IsEnabled = true;
				this.UCHSA.btnAggiornaManutenzione.IsEnabled = false;
				this.UCHSA.btnCancellaManutenzione.IsEnabled = false;
			}
			this.UCHSA.CraScadenza.Focus();
		}

		internal void CancellaScadenzaArticolo()
		{
			// A deadline that has a maintenance linked to it cannot be deleted from here.
			bool isNullOrZero = FunzioniNumeriche.IsNullOrZero(this.ArticoloScadenza.IdManutenzione);
			if (!isNullOrZero)
			{
				MessageBox.Show("Presenza di manutenzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Asterisk);
			}
			else
			{
				MessageBoxResult messageBoxResult = MessageBox.Show("Confermi la cancellazione della scadenza?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
				bool flag = messageBoxResult == MessageBoxResult.No;
				if (!flag)
				{
					this.provider.CancellaScadenzaArticolo(this.ArticoloScadenza.Id);
					this.CaricaInizialeScadenzearticoli();
				}
			}
		}

		internal void ScadenzeMuplitle()
		{
			this.DataPrimaScadenza = null;
			this.DataUltimaScadenza = null;
			this.GiorniRicorrenti = null;
			this.IdTipoIntervento = null;
			WPFHACCPScadenzeMultiple wpfhaccpScadenzeMultiple = new WPFHACCPScadenzeMultiple(this);
			wpfhaccpScadenzeMultiple.ShowDialog();
			bool value = !wpfhaccpScadenzeMultiple.DialogResult.HasValue || wpfhaccpScadenzeMultiple.DialogResult.Value;
			if (!value)
			{
			}
			else
			{
				bool isNullOrZero = FunzioniNumeriche.IsNullOrZero(this.Cra.IdArticolo);
				if (isNullOrZero)
				{
					MessageBox.Show("Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
				}
				else
				{
					bool isNullOrZero2 = FunzioniNumeriche.IsNullOrZero(this.DataPrimaScadenza);
					if (isNullOrZero2)
					{
						MessageBox.Show("Impostare una data inizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
					}
					else
					{
						bool isNullOrZero3 = FunzioniNumeriche.IsNullOrZero(this.DataUltimaScadenza);
						if (isNullOrZero3)
						{
							MessageBox.Show("Impostare una data fine", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
						}
						else
						{
							bool isNullOrZero4 = FunzioniNumeriche.IsNullOrZero(this.GiorniRicorrenti);
							if (isNullOrZero4)
							{
								MessageBox.Show("Impostare numero giorni ricorrenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
							}
							else
							{
								bool isNullOrZero5 = FunzioniNumeriche.IsNullOrZero(this.IdTipoIntervento);
								if (isNullOrZero5)
								{
									MessageBox.Show("Scegliere un tipo intervento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
								}
								else
								{
									// Each date from DataPrimaScadenza through DataUltimaScadenza
									// inclusive becomes one deadline, stepping by GiorniRicorrenti
									// days. For example, 1st to 15th with 7 days creates the 1st,
									// 8th and 15th. The null-or-zero check above keeps the step at
									// least nonzero, so the loop can advance.
									for (DateTime dateTime = this.DataPrimaScadenza.Value; dateTime <= this.DataUltimaScadenza.Value; dateTime = dateTime.AddDays((double)this.GiorniRicorrenti.Value))
									{
										Articoliscadenze articoliscadenze = new Articoliscadenze
										{
											IdArticolo = this.Cra.IdArticolo.Value,
											DataScadenza = dateTime,
											IdTipoIntervento = this.IdTipoIntervento.Value
										};
										this.provider.AggiornaScadenzaArticolo(articoliscadenze);
									}
									this.CaricaInizialeScadenzearticoli();
								}
							}
						}
					}
				}
			}
		}

		internal void StampaScadenzeArticoli()
		{
			AnagraficaStampe anagraficaStampe = GestioneAnagrafica.Varie.GetAnagrafica(this.AziendaCorrente.IdAnagrafica);
			List<ParametriReport> list = new List<ParametriReport>();
			ParametriReport item = new ParametriReport
			{
				Nome = "RagionprineVaneAzienda",
				Valore = this.AziendaCorrente.RagionprineVane
			};
			list.Add(item);
			ParametriReport item2 = new ParametriReport
			{
				Nome = "IndirizzoAzienda",
				Valore = anagraficaStampe.Indirizzo
			};
			list.Add(item2);
			ParametriReport item3 = new ParametriReport
			{
				Nome = "LocalitaAzienda",
				Valore = anagraficaStampe.Localita
			};
			list.Add(item3);
			ObservableCollection<ElencoScadenzeArticoli> observableCollection = new ObservableCollection<ElencoScadenzeArticoli>();
			foreach (Articoliscadenze scadenza in this.ListaArticoliScadenze)
			{
				ElencoScadenzeArticoli elencoScadenzeArticoli = new ElencoScadenzeArticoli();
				elencoScadenzeArticoli.DataScadenza = scadenza.DataScadenza;
				elencoScadenzeArticoli.CodiceArticolo = scadenza.CodiceArticolo;
				elencoScadenzeArticoli.DescrizioneArticolo = scadenza.DescrizioneArticolo;
				// First throws if a deadline references an intervention type missing from
				// ElencoInterventi. When a maintenance exists, bridator type and technician take the
				// place of the deadline's type.
				TipiInterventi tipiInterventi = this.ElencoInterventi.First((TipiInterventi x) => x.Id == scadenza.IdTipoIntervento);
				elencoScadenzeArticoli.TipoIntervento = tipiInterventi.Descrizione;
				Articolimanutenzioni articolimanutenzioni = this.provider.LeggiManutenzioniArticolo(scadenza.IdManutenzione);
				bool flag = articolimanutenzioni != null;
				if (flag)
				{
					tipiInterventi = this.ElencoInterventi.First((TipiInterventi x) => x.Id == articolimanutenzioni.IdTipoIntervento);
					elencoScadenzeArticoli.TipoIntervento = tipiInterventi.Descrizione;
					elencoScadenzeArticoli.DataManutenzione = new DateTime?(articolimanutenzioni.DataManutenzione);
					Tecnici tecnici = this.ListaTecnici.First((Tecnici x) => x.Id == articolimanutenzioni.IdTecnicoFirma);
					elencoScadenzeArticoli.Tecnico = tecnici.RagionprineVane;
				}
				observableCollection.Add(elencoScadenzeArticoli);
			}
			// The rows are ordered by deadline date and then by article code.
			observableCollection = new ObservableCollection<ElencoScadenzeArticoli>(from c in (from x in observableCollection
				orderby x.DataScadenza
				select x).ThenBy(delegate(ElencoScadenzeArticoli c)
			{
				string codiceArticolo = c.CodiceArticolo;
				return codiceArticolo;
			})
				select c);
			ElsatixRepo elsatixRepo = new ElsatixRepo("HACCP", observableCollection, "HACCPScadenzeArticoli.rdlc", list);
			elsatixRepo.Show();
		}

		internal void NuovaManutenzione()
		{
			this.ManutenzioneArticolo = new Articolimanutenzioni();
			this.ManutenzioneArticolo.IdArticolo = this.ArticoloScadenza.IdArticolo;
			// The new maintenance starts from the deadline's article, date and intervention type.
			this.ManutenzioneArticolo.DataManutenzione = this.ArticoloScadenza.DataScadenza;
			this.ManutenzioneArticolo.IdTipoIntervento = this.ArticoloScadenza.IdTipoIntervento;
			this.swManutenzione = true;
			this.UCHSA.btnAggiornaManutenzione.IsEnabled = true;
			this.UCHSA.txtDataManutenzione.Focus();
		}

		internal void AggiornaManutenzione()
		{
			// The maintenance is saved first so that bridator Id can be written into the deadline.
			this.provider.AggiornaManutenzione(this.ManutenzioneArticolo);
			this.ArticoloScadenza.IdManutenzione = new int?(this.ManutenzioneArticolo.Id);
			this.provider.AggiornaScadenzaArticolo(this.ArticoloScadenza);
			this.UCHSA.btnNuovoManutenzione.IsEnabled = false;
		}

		internal void CancellaManutenzione()
		{
			MessageBoxResult messageBoxResult = MessageBox.Show("Confermi la cancellazione della manutenzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
			bool flag = messageBoxResult == MessageBoxResult.No;
			if (!flag)
			{
				// The link on the deadline is cleared and saved before the maintenance is deleted.
				this.ArticoloScadenza.IdManutenzione = null;
				this.provider.AggiornaScadenzaArticolo(this.ArticoloScadenza);
				this.provider.CancellaManutenzione(this.ManutenzioneArticolo.Id);
				this.ManutenzioneArticolo = null;
				this.swManutenzione = false;
				this.UCHSA.btnNuovoManutenzione.IsEnabled = true;
				this.UCHSA.btnAggiornaManutenzione.IsEnabled = false;
				this.UCHSA.btnCancellaManutenzione.IsEnabled = false;
			}
		}

		internal void LeggiManutenzioniArticolo()
		{
			this.ManutenzioneArticolo = this.provider.LeggiManutenzioniArticolo(this.ArticoloScadenza.IdManutenzione);
		}

		internal void RichiamoAllegatiManutenzione()
		{
			// An Id of 0 means a maintenance that is not saved yet, which cannot have attachments.
			bool flag = this.ManutenzioneArticolo.Id == 0;
			if (!flag)
			{
				this.ListaAllegati = this.provider.LeggiAllegti(this.ManutenzioneArticolo.Id);
				WPFHACCPAllegati wpfhaccpAllegati = new WPFHACCPAllegati(this);
				wpfhaccpAllegati.ShowDialog();
			}
		}

		internal void AggiungiAllegato()
		{
			string[] array = Libreria.Varie.SceltaFile(InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa, "PDF");
			bool flag = array == null || array.Count<string>() == 0;
			if (!flag)
			{
				for (int i = 0; i < array.Length; i++)
				{
					Documentiallegati documentiallegati = new Documentiallegati();
					documentiallegati.Provenienza = "MANUTEN";
					documentiallegati.IdProvenienza = this.ManutenzioneArticolo.Id;
					// The whole file is stored Base64-encoded in the record.
					byte[] inArray = File.ReadAllBytes(array[i]);
					string fileAllegatoEsteso = Convert.ToBase64String(inArray);
					documentiallegati.FileAllegato = fileAllegatoEsteso;
					documentiallegati.NomeFile = Path.GetFileName(array[i]);
					// Names longer than 16 characters, not counting the extension, are cut to 16
					// and keep their extension. For example, "RelazioneTecnicaForno.pdf" becomes
					// "RelazioneTecnica.pdf".
					bool flag2 = Path.GetFileNameWithoutExtension(array[i]).Length > 16;
					if (flag2)
					{
						documentiallegati.NomeFile = Path.GetFileNameWithoutExtension(array[i]).Substring(0, 16) + Path.GetExtension(array[i]);
					}
					this.provider.AggiornaAllegato(documentiallegati);
					this.ListaAllegati = this.provider.LeggiAllegti(this.ManutenzioneArticolo.Id);
				}
			}
		}

		internal void VisualizzaAllegato(Documentiallegati allegato)
		{
			string fileAllegato = allegato.FileAllegato;
			byte[] array = null;
			array = Convert.FromBase64String(fileAllegato);
			// The file is written under bridator stored name in the temp folder. Any existing file with
			// that name is deleted first, because CreateNew fails if the file exists.
			string text = Path.GetTempPath() + "\\" + allegato.NomeFile;
			bool flag = File.Exists(text);
			if (flag)
			{
				File.Delete(text);
			}
			FileStream output = new FileStream(text, FileMode.CreateNew);
			BinaryWriter binaryWriter = new BinaryWriter(output);
			binaryWriter.Write(array, 0, array.Length);
			binaryWriter.Close();
			Libreria.Varie.ProcessStart(text);
		}

		internal void CancellaAllegato(int? iddoc)
		{
			bool flag = !iddoc.HasValue;
			if (!flag)
			{
				MessageBoxResult messageBoxResult = MessageBox.Show("Confermi la cancellazione dell' allegato?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
				bool flag2 = messageBoxResult == MessageBoxResult.No;
				if (!flag2)
				{
					this.provider.CancellaAllegato(iddoc.Value);
					this.ListaAllegati = this.provider.LeggiAllegti(this.ManutenzioneArticolo.Id);
				}
			}
		}

		internal void CaricaManutenzioni()
		{
			this.ElencoManutenzioni = this.provider.LeggiManutenzioni(this.CraScadenzaFiltro.IdArticolo, this.DataInizioScadenze, this.DataFineScadenze);
		}

		internal void NuovaManutenzioneArticolo()
		{
			this.ManutenzioneArticolo = new Articolimanutenzioni();
			this.CraManutenzione = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			this.UCHMA.CraManutenzione.DataContext = this.CraManutenzione;
			this.UCHMA.CraManutenzione.AggiornaDataContext();
			this.UCHMA.CraManutenzione.IsEnabled = true;
			this.swManutenzione = true;
			this.UCHMA.CraManutenzione.Focus();
		}

		internal void AggiornaManutenzioneArticolo()
		{
			bool flag = FunzioniNumeriche.IsNullOrZero(this.CraManutenzione.IdArticolo);
			if (flag)
			{
				MessageBox.Show("Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
				this.UCHMA.CraManutenzione.Focus();
			}
			else
			{
				this.ManutenzioneArticolo.IdArticolo = this.CraManutenzione.IdArticolo.Value;
				this.provider.AggiornaManutenzione(this.ManutenzioneArticolo);
				this.CaricaManutenzioni();
				// After saving, the form is reset to an empty maintenance and the article picker
				// is disabled until "new" is pressed again.
				this.ManutenzioneArticolo = new Articolimanutenzioni();
				this.CraManutenzione = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
				this.UCHMA.CraManutenzione.DataContext = this.CraManutenzione;
				this.UCHMA.CraManutenzione.AggiornaDataContext();
				this.UCHMA.CraManutenzione.IsEnabled = false;
				this.swManutenzione = false;
			}
		}
	}
}
