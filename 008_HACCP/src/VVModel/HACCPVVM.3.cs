using LibreriaMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Controlli;
using HACCP.DataAccess;
using HACCP.Model;
using Libreria;
using Main;
using GestioneAnagrafica.Model;
using GestioneAnagrafica;
using LibreriaMagazzino;

namespace HACCP.VVModel
{
    public partial class HACCPVVM : ZENRELORModel
    {
		#region COMANDI
		void InserimentoTecnico( object sender, RoutedEventArgs e )
		{
			Button btn = sender as Button;
			// The button Tag must hold a date laid out as dd?MM?yyyy: day at 0-1, month at 3-4,
			// year at 6-9, e.g. "05/03/2024" gives 5 March 2024; a shorter Tag throws.
			DataTemperatura= new DateTime( Convert.ToInt32( btn.Tag.ToString().Substring(6,4)), Convert.ToInt32(btn.Tag.ToString().Substring(3, 2)), Convert.ToInt32(btn.Tag.ToString().Substring(0, 2)) );

			// The existing signature is read from the first cold room only, so a signature present
			// on other rooms but not the first is not preselected; throws if the list is empty.
			Deposito cella = ListaDepositiTemperature.First<Deposito>();
			Depositotemperature dt = ListaDepositoTemperature.FirstOrDefault<Depositotemperature>( x => x.IdDeposito== cella.Id && x.DataRilevazioneTemperatura==DataTemperatura );
			// Reset before the dialog so a previous selection does not carry over; the backing
			// field is then set directly with the stored signer to preselect it.
			IdTecnico = 0;
			if (dt != null && !dt.IdTecnicoFirma.IsNullOrZero())
				this.idtecnico = dt.IdTecnicoFirma.Value;
			WPFHACCPTecnico w = new WPFHACCPTecnico( this );
			w.ShowDialog();
			// A closed dialog with no result (null) is treated like confirmation; only an explicit
			// false aborts.
			if (w.DialogResult.HasValue)
				if (!w.DialogResult.Value)
					return;

			// Zero means no technician was chosen, so nothing is signed and the button text stays
			// unchanged.
			if(IdTecnico !=0)
			{ 
				Tecnici tec = ListaTecnici.First<Tecnici>( (x) => x.Id==IdTecnico);
				btn.Content = tec.Sigla;

				// The signature applies to every cold room's reading for that day, not just the
				// first, and each one is saved individually.
				foreach( Deposito deposito in ListaDepositiTemperature )
				{
					foreach (Depositotemperature temperatura in ListaDepositoTemperature.Where<Depositotemperature>(x => x.IdDeposito == deposito.Id && x.DataRilevazioneTemperatura == DataTemperatura))
					{
						temperatura.IdTecnicoFirma = idtecnico;
						temperatura.SiglaTecnico = tec.Sigla;
						temperatura.Tecnico = tec.RagionprineVane;
						provider.AggiornaTemperatura( temperatura );
					}
				}
			}

		}



		void InserimentoTecnicoOrario( object sender, RoutedEventArgs e )
		{
			Button btn = sender as Button;
			// Only the first two characters of the Tag are used, as the hour (e.g. "08" gives
			// 08:00); minutes are always zero.
			TimeSpan ts = new TimeSpan(Convert.ToInt32(btn.Tag.ToString().Substring(0, 2)), 0, 0);
			DataTemperatura = new DateTime(DataOraria.Year,DataOraria.Month,DataOraria.Day, Convert.ToInt32(btn.Tag.ToString().Substring(0, 2)),0,0);

			// This lookup matches on date and hour together, while the update loop below matches
			// date on DataOraria and hour separately, so the two filters can select different
			// rows.
			Depositotemperature dt = ListaDepositoTemperature.FirstOrDefault<Depositotemperature>( x => x.DataRilevazioneTemperatura==DataTemperatura );
			IdTecnico = 0;
			if (dt != null && !dt.IdTecnicoFirma.IsNullOrZero())
				this.idtecnico = dt.IdTecnicoFirma.Value;
			WPFHACCPTecnico w = new WPFHACCPTecnico( this );
			w.ShowDialog();
			if (w.DialogResult.HasValue)
				if (!w.DialogResult.Value)
					return;

			if(IdTecnico !=0)
			{ 
				Tecnici tec = ListaTecnici.First<Tecnici>( (x) => x.Id==IdTecnico);
				btn.Content = tec.Sigla;

				// Signs every reading of the chosen day at the chosen hour, across all cold rooms.
				foreach (Depositotemperature temperatura in ListaDepositoTemperature.Where<Depositotemperature>(x => x.DataRilevazioneTemperatura == DataOraria && x.OraRilevazioneTemperatura==ts))
				{
					temperatura.IdTecnicoFirma = idtecnico;
					temperatura.SiglaTecnico = tec.Sigla;
					temperatura.Tecnico = tec.RagionprineVane;

					provider.AggiornaTemperatura( temperatura );
				}
				
			}
		}
		#endregion

		#region STAMPE
		internal void StampaRaggruppamento()
		{
			// Zero means no group is selected, so nothing is printed.
			if (IdRaggruppamento == 0)
				return;

			 AnagraficaStampe ana = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

			Deposito raggr = ListaDepositi.FirstOrDefault<Deposito>( x => x.Id==IdRaggruppamento );

			List<ParametriReport> listaParam = new List<ParametriReport>();
			ParametriReport param = new ParametriReport();
			param.Nome = "RagionprineVaneAzienda";
			param.Valore = AziendaCorrente.RagionprineVane;
			listaParam.Add( param );
			ParametriReport param1 = new ParametriReport();
			param1.Nome = "IndirizzoAzienda";
			param1.Valore =ana.Indirizzo;
			listaParam.Add( param1 );
			ParametriReport param2 = new ParametriReport();
			param2.Nome = "LocalitaAzienda";
			param2.Valore =ana.Localita;
			listaParam.Add( param2 );
			ParametriReport param3 = new ParametriReport();
			param3.Nome = "Deposito";
			param3.Valore = raggr.Descrizione;
			listaParam.Add( param3 );
			ObservableCollection<Stampatemperature> listaTemperature = new ObservableCollection<Stampatemperature>();
			// "O" marks hourly recording; any other value prints the monthly daily-reading report.
			if (raggr.RilevazioneTemperatura != "O")
			{
				foreach (Depositotemperature temperatura in ListaDepositoTemperature.Where<Depositotemperature>(x=> x.DataRilevazioneTemperatura.Year==AnnoCorrente && x.DataRilevazioneTemperatura.Month==MeseCorrente ))
				{
					// One report row per date; readings from different cold rooms on the same date
					// are merged into that row.
					Stampatemperature stampa = listaTemperature.FirstOrDefault<Stampatemperature>( x => x.DataRilevazioneTemperatura == temperatura.DataRilevazioneTemperatura );
					if (stampa == null)
					{
						stampa = new Stampatemperature();
						stampa.DataRilevazioneTemperatura = temperatura.DataRilevazioneTemperatura;
						// The signer is taken from the first reading met for the date; later
						// readings for that date do not change it.
						if (!temperatura.IdTecnicoFirma.IsNullOrZero())
						{
							Tecnici tc = ListaTecnici.First<Tecnici>( x => x.Id==temperatura.IdTecnicoFirma);
							stampa.Firma = tc.RagionprineVane;
						}

						listaTemperature.Add( stampa );
					}

					Deposito dep = ListaDepositiTemperature.FirstOrDefault<Deposito>(x => x.Id == temperatura.IdDeposito);
					// The column is the room's 1-based position in ListaDepositiTemperature, so
					// reordering that list moves rooms between columns; a room not found gives 0
					// and fills no column.
					int idx = ListaDepositiTemperature.IndexOf(dep)+1;
					// Left null rather than false when the room is operative, so the report only
					// sees true for non-operative rooms.
					bool? swNoOp = null;
					if (!DepositoOperativo(temperatura.IdDeposito, temperatura.DataRilevazioneTemperatura.Date)) swNoOp = true;

					// The report has 13 columns; rooms past the 13th position are silently left
					// out.
					switch (idx)
					{
						case 1: stampa.Deposito01 = dep.Sigla; stampa.Temperatura01 = temperatura.Temperatura;stampa.swNoOperativo01= swNoOp; stampa.swManutenzione01 = temperatura.swManutenzione;
							break;
						case 2: stampa.Deposito02 = dep.Sigla; stampa.Temperatura02 = temperatura.Temperatura; stampa.swNoOperativo02 = swNoOp; stampa.swManutenzione02 = temperatura.swManutenzione;
							break;
						case 3: stampa.Deposito03 = dep.Sigla; stampa.Temperatura03 = temperatura.Temperatura; stampa.swNoOperativo03 = swNoOp; stampa.swManutenzione03 = temperatura.swManutenzione;
							break;
						case 4: stampa.Deposito04 = dep.Sigla; stampa.Temperatura04 = temperatura.Temperatura; stampa.swNoOperativo04 = swNoOp; stampa.swManutenzione04 = temperatura.swManutenzione;
							break;
						case 5: stampa.Deposito05 = dep.Sigla; stampa.Temperatura05 = temperatura.Temperatura; stampa.swNoOperativo05 = swNoOp; stampa.swManutenzione05 = temperatura.swManutenzione;
							break;
						case 6: stampa.Deposito06 = dep.Sigla; stampa.Temperatura06 = temperatura.Temperatura; stampa.swNoOperativo06 = swNoOp; stampa.swManutenzione06 = temperatura.swManutenzione;
							break;
						case 7: stampa.Deposito07 = dep.Sigla; stampa.Temperatura07 = temperatura.Temperatura; stampa.swNoOperativo07 = swNoOp; stampa.swManutenzione07 = temperatura.swManutenzione;
							break;
						case 8: stampa.Deposito08 = dep.Sigla; stampa.Temperatura08 = temperatura.Temperatura; stampa.swNoOperativo08 = swNoOp; stampa.swManutenzione08 = temperatura.swManutenzione;
							break;
						case 9: stampa.Deposito09 = dep.Sigla; stampa.Temperatura09 = temperatura.Temperatura; stampa.swNoOperativo09 = swNoOp; stampa.swManutenzione09 = temperatura.swManutenzione;
							break;
						case 10: stampa.Deposito10 = dep.Sigla; stampa.Temperatura10 = temperatura.Temperatura; stampa.swNoOperativo10 = swNoOp; stampa.swManutenzione10 = temperatura.swManutenzione;
							break;
						case 11: stampa.Deposito11 = dep.Sigla; stampa.Temperatura11 = temperatura.Temperatura; stampa.swNoOperativo11 = swNoOp; stampa.swManutenzione11 = temperatura.swManutenzione;
							break;
						case 12: stampa.Deposito12 = dep.Sigla; stampa.Temperatura12 = temperatura.Temperatura; stampa.swNoOperativo12 = swNoOp; stampa.swManutenzione12 = temperatura.swManutenzione;
							break;
						case 13: stampa.Deposito13 = dep.Sigla; stampa.Temperatura13 = temperatura.Temperatura; stampa.swNoOperativo13 = swNoOp; stampa.swManutenzione13 = temperatura.swManutenzione;
							break;
					}
				}

				param = new ParametriReport();
				param.Nome = "Anno";
				param.Valore = AnnoCorrente.ToString( "0000");
				listaParam.Add( param );
				param = new ParametriReport();
				param.Nome = "Mese";
				param.Valore = MeseCorrente.ToString( "00");
				listaParam.Add( param );

				// Rows are built in reading order, so they are sorted by date before printing.
				listaTemperature = new ObservableCollection<Stampatemperature>( listaTemperature.OrderBy(x=> x.DataRilevazioneTemperatura));

				ElsatixRepo r = new ElsatixRepo( "HACCP", listaTemperature, "HACCPTemperatureGiornaliere.rdlc", listaParam);
				r.Show();
			}else
			{
				foreach (Depositotemperature temperatura in ListaDepositoTemperature.Where<Depositotemperature>(x=> x.DataRilevazioneTemperatura==DataOraria ))
				{
					// One row per hour of the selected day; only column 01 is used, so with
					// several rooms at the same hour the last one processed overwrites the others.
					Stampatemperature stampa = listaTemperature.FirstOrDefault<Stampatemperature>( x => x.DataRilevazioneTemperatura == DataOraria && x.OraRilevazioneTemperatura==temperatura.OraRilevazioneTemperatura);
					if (stampa == null)
					{
						stampa = new Stampatemperature();
						stampa.DataRilevazioneTemperatura = temperatura.DataRilevazioneTemperatura;
						stampa.OraRilevazioneTemperatura = temperatura.OraRilevazioneTemperatura;

						// Operative state and maintenance flag come from the first reading of that
						// hour only.
						if (DepositoOperativo(temperatura.IdDeposito, DataOraria.Date)) stampa.swNoOperativo01 = null; else stampa.swNoOperativo01 =true;
						stampa.swManutenzione01 = temperatura.swManutenzione;
						if (!temperatura.IdTecnicoFirma.IsNullOrZero())
						{
							Tecnici tc = ListaTecnici.First<Tecnici>( x => x.Id==temperatura.IdTecnicoFirma);
							stampa.Firma = tc.RagionprineVane;
						}

						listaTemperature.Add( stampa );
					}

					Deposito dep = ListaDepositiTemperature.FirstOrDefault<Deposito>(x => x.Id == temperatura.IdDeposito);
					stampa.Deposito01 = dep.Sigla; stampa.Temperatura01 = temperatura.Temperatura;
				}

				param = new ParametriReport();
				param.Nome = "DataOrario";
				param.Valore = DataOraria.ToShortDateString();
				listaParam.Add( param );

				// Every row shares the same date, so this ordering does not sort by hour; rows
				// keep the order in which the hours were first met.
				listaTemperature = new ObservableCollection<Stampatemperature>( listaTemperature.OrderBy(x=> x.DataRilevazioneTemperatura));

				ElsatixRepo r = new ElsatixRepo( "HACCP", listaTemperature, "HACCPTemperatureOrario.rdlc", listaParam);
				r.Show();
			}
		}
		#endregion


		#region PRODUZIONE
		internal void NuovaProduzione()
		{
			// Defaults for a new run: today, one unit, one package, expiry 14 days later (e.g. 1
			// March gives 15 March).
			DataProduzione = DateTime.Now.Date;

			Cra = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			this.UCHP.Cra.DataContext = Cra;
			UCHP.Cra.AggiornaDataContext();
			QuantitaProduzione = decimal.One;
			NumeroColli = 1;
			DataScadenzaProduzione = DataProduzione.AddDays( 14d );
			// Zero marks that no stock movement is linked yet.
			IdMovimentoProduzione = 0;

			swRistampaProduzione = false;
			swCreaProduzione = true;
		}

		internal void CreaProduzione()
		{
			swRistampaProduzione = false;
			// Checks run in order and stop at the first failure, moving focus to the field to fix.
			if (!Cra.IdArticolo.HasValue)
			{
				MessageBox.Show( "Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.Cra.Focus();
				return;
			}
			// Only zero is rejected; negative quantities and package counts pass.
			if (QuantitaProduzione == decimal.Zero)
			{
				MessageBox.Show( "Impostare la quantità", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.txtQuantita.Focus();
				return;
			}
			if (numerocolli ==0)
			{
				MessageBox.Show( "Impostare il umero di colli", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.txtColli.Focus();
				return;
			}
			if (!IdDocumentoMagazzinoProduzione.HasValue )
			{
				MessageBox.Show( "Impostare il tipo documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.cmbDocmag.Focus();
				return;
			}
			if (!IdDepositoProduzione.HasValue)
			{
				MessageBox.Show( "Impostare il deposito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.cmbDeposito.Focus();
				return;
			}

			// A run is identified by date, document type, article and warehouse; zero means none
			// is recorded, so a new one is generated.
			this.IdMovimentoProduzione = provider.Leggimovimento( DataProduzione, IdDocumentoMagazzinoProduzione, cra.IdArticolo, IdDepositoProduzione );
			if (IdMovimentoProduzione == 0)
			{
				GeneraProduzione();
				MessageBox.Show("Fine generazione produzione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
			}
			else
			{
				// An existing run switches the view to reprint mode and reloads packages and
				// quantity from bridator first movement line; throws if that movement has no lines.
				swRistampaProduzione = true;
				swCreaProduzione = false;
				ObservableCollection<Movimentimagazzinoarticoli> tempMov = provider.LeggiMovimenti( IdMovimentoProduzione);
				NumeroColli = Libreria.FunzioniNumeriche.ToInt( tempMov.First<Movimentimagazzinoarticoli>().NumeroColli);
				QuantitaProduzione= Libreria.FunzioniNumeriche.ToDecimal( tempMov.First<Movimentimagazzinoarticoli>().QuantitaImputata );
			}
		}
		#endregion
	}
}
