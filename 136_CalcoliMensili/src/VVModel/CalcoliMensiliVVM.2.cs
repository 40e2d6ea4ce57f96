using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using CalcoliMensili.DataAccess;
using CalcoliMensili.Model;
using Model = CalcoliMensili.Model;
using Libreria;

namespace CalcoliMensili.VVModel
{
	public partial class CalcoliMensiliVVM : INotifyPropertyChanged
	{
		private string CtrCFDataEvento(Cedolinieventicalcoli record)
		{
			var codiceFiscaleFamiliare = "CF " + record.Evento.CodiceFiscaleFamiliare;
			// This assumes the family member's tax code has at least 3 characters. With the "DT "
			// prefix, that prefix is returned and removed from the stored value, so a second call
			// on the same record returns "CF " plus the value.
			if (record.Evento.CodiceFiscaleFamiliare.Substring(0, 3) == "DT ")
			{
				codiceFiscaleFamiliare = record.Evento.CodiceFiscaleFamiliare;
				record.Evento.CodiceFiscaleFamiliare = record.Evento.CodiceFiscaleFamiliare.Substring(3, record.Evento.CodiceFiscaleFamiliare.Length - 3);
			}
			return codiceFiscaleFamiliare;
		}

		private decimal ImponibileContributoAddizionale(Model.Autorizzazionecigdettaglio recordautcigdett)
		{
			decimal retValue;
			retValue = 0;
			// The theoretical pay is spread over the year, divided by the workable hours and then
			// multiplied by the indemnity hours. For example, 2000 with 14 monthly payments gives
			// 2333.33 a month; over 168 hours that is 13.888 an hour, and 10 hours give 138.89.
			retValue = recordautcigdett.Cedolino.RetribuzioneTeorica.Value * Convert.ToDecimal(recordautcigdett.Cedolino.Contratto.NumeroMensilita.Value) / 12;
			retValue = retValue / recordautcigdett.Cedolino.OreLavorabili.Value;
			retValue = FunzioniNumeriche.Arrotonda(retValue * recordautcigdett.OreIndennita.Value, 2);
			return retValue;
		}

		private string PeriodoDaCedolinitipi(Model.Cedolinitipi tipocedolino, out int? numerorate)
		{
			numerorate = null;
			var periodo = AnnoCorrente.ToString("0000");
			// A February fiscal payslip that belongs to December of the previous year and shares
			// bridator certification month is assigned to the previous year with 12 instalments.
			if ((tipocedolino.MMFiscale == 1) && (tipocedolino.AACompetenza == (AnnoCorrente - 1)) && (tipocedolino.MMCompetenza == 12) && (tipocedolino.MeseCompetenza == tipocedolino.MeseCertificazione)) {
				periodo = (AnnoCorrente - 1).ToString("0000");
				numerorate = 12;
			}
			return periodo;
		}

		internal int? NumeroDelegaF24(int idaziendeattivita)
		{
			int? retvalue = null;

			if ((AziendaCorrente.CodiceFiscale == "03579660659") ||
			    (AziendaCorrente.CodiceFiscale == "02841960640") ||
			    (AziendaCorrente.CodiceFiscale == "08516441006") ||
			    (AziendaCorrente.CodiceFiscale == "04020150654") ||
			    (AziendaCorrente.CodiceFiscale == "RSSMRA80A01H501U"))
			{
				// AttivitaCorrente is reloaded only when it is missing or belongs to another
				// activity, so it keeps the last looked-up activity after the call.
				if ((AttivitaCorrente == null) || (AttivitaCorrente.Id != idaziendeattivita)) AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id == idaziendeattivita);

				// The form number is the activity code times 10, for example 13 gives 130. Null
				// means no number is assigned.
				if (AttivitaCorrente != null) retvalue = AttivitaCorrente.Codice * 10;
			}

			if ((AziendaCorrente.CodiceFiscale == "02991760618") && (idaziendeattivita == 101))
			{
				if ((AttivitaCorrente == null) || (AttivitaCorrente.Id != idaziendeattivita)) AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id == idaziendeattivita);

				if (AttivitaCorrente != null) retvalue = AttivitaCorrente.Codice * 10;
			}

			if (AziendaCorrente.CodiceFiscale == "05122790636")
			{
				if ((AttivitaCorrente == null) || (AttivitaCorrente.Id != idaziendeattivita)) AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id == idaziendeattivita);

				if ((AttivitaCorrente != null) && ((AttivitaCorrente.Codice == 13) || (AttivitaCorrente.Codice == 18) || (AttivitaCorrente.Codice == 19) || (AttivitaCorrente.Codice == 24))) retvalue = AttivitaCorrente.Codice * 10;
			}

			return retvalue;
		}

		private void RegistraUniemensGiorno(ObservableCollection<Presenzecodici> listapresenzecodici, Uniemensdipendenti dipendente, PresenzeEmens record, Uniemensmeseprec uniemensmeseprec, Rapportilavorovarianti rapportilavorovarianti)
		{
			var UGiorno = dipendente.UniemensGiorno.FirstOrDefault(z => z.Giorno == record.Data.Day);
			// When a previous-month record is passed, the day is looked up and added there, and
			// the employee's own day list is left untouched.
			if (uniemensmeseprec != null) UGiorno = uniemensmeseprec.UniemensGiorno.FirstOrDefault(z => z.Giorno == record.Data.Day);
			if (UGiorno == null)
			{
				UGiorno = new Uniemensgiorno();
				UGiorno.Giorno = (byte) record.Data.Day;
				UGiorno.Lavorato = false;
				// A day counts as worked only for a nonzero value that carries no attendance code.
				if (!record.Valore.IsNullOrZero() && (record.IdCodicePresenza == null)) UGiorno.Lavorato = true;

				UGiorno.TipoCopertura = "X";
				if (!UGiorno.Lavorato) UGiorno.TipoCopertura = "0";
				// With a weekly schedule of type "5", a Saturday is always marked covered, even
				// when it was not worked.
				if ((record.Data.DayOfWeek == DayOfWeek.Saturday) && (rapportilavorovarianti.TipoOrarioSettimanale == "5")) UGiorno.TipoCopertura = "X";

				UGiorno.Uniemensgiornodettaglio = new ObservableCollection<Uniemensgiornodettaglio>();

				if (uniemensmeseprec == null) dipendente.UniemensGiorno.Add(UGiorno);
				else uniemensmeseprec.UniemensGiorno.Add(UGiorno);
			}
			else
			{
				//
				// Controllo se non risulta lavorato (codicepresenza relativo ad un giorno lavorativo)
				//
				if (!UGiorno.Lavorato)
				{
					var recordpresenzacodici = listapresenzecodici.FirstOrDefault(z => z.Id == record.IdCodicePresenza);
					if (recordpresenzacodici != null) {
						if ((recordpresenzacodici.Tipo != 0) && ((recordpresenzacodici.Tipo == 21))) {
							UGiorno.Lavorato = true;
							UGiorno.TipoCopertura = "X";
						}
					}
				}
				//
				// Controllo se TipoCopertura è a zero ed il codice è un codice di assenza valido per la copertura
				//
				if (UGiorno.TipoCopertura == "0")
				{
					var recordpresenzacodici = listapresenzecodici.FirstOrDefault(z => z.Id == record.IdCodicePresenza);
					if (recordpresenzacodici != null) {
						// Attendance code types 1 through 9 and 21 turn an uncovered day into a
						// covered one; only type 21 also marks it worked, in the block above.
						if ((recordpresenzacodici.Tipo != 0) && ((recordpresenzacodici.Tipo == 21) || (recordpresenzacodici.Tipo >= 1 && recordpresenzacodici.Tipo <= 9))) UGiorno.TipoCopertura = "X";
					}
				}
				//
				// Controllo se risulta NON lavorato ed il flag Lavorato di Presenzeemens è true
				//
				if (!UGiorno.Lavorato && (UGiorno.TipoCopertura == "0") && record.swLavorato)
				{
					if (!record.Valore.IsNullOrZero() && (record.IdCodicePresenza == null)) UGiorno.Lavorato = true;
					UGiorno.TipoCopertura = "X";
                }
            }
            if (record.IdCodicePresenza != null)
            {
                Presenzecodici add = listapresenzecodici.FirstOrDefault(z => z.Id == record.IdCodicePresenza);
                // This assumes the code id is present in listapresenzecodici, because no null
                // check is made before TipoEventoCollegato is read.
                if (add.TipoEventoCollegato == "C")
                {
                    // Hours are stored in hundredths, so 7.5 becomes 750. The Int16 cast limits
                    // this to 327.67 hours.
                    UGiorno.NumeroOreCig = (Int16)(record.Valore * 100);
                }
            }

            // The extra attendance code from DGpaghe always forces the day to worked and covered,
            // overriding every earlier decision for that day.
            if ((provider.DGpaghe != null) && (provider.DGpaghe.CodPresExtra != null) && (record.IdCodicePresenza == provider.DGpaghe.CodPresExtra))
            {
              UGiorno.Lavorato = true;
              UGiorno.TipoCopertura = "X";
            }

        }

         private void RegistraUniemensGiornoDettaglio(Uniemensgiorno ug, string codiceevento, decimal? orevento, string infoaggevento)
		{
			var ore = 100;

			// Any event gives coverage "2" by default. The codes listed below lower it to "1".
			ug.TipoCopertura = "2";
            switch(codiceevento)
            {
            case "MV2":
            case "MV3":
            case "MV4":
            case "MZ2":
            case "MZ5":
            case "MA2":
            case "MA3":
            case "PD1":
            case "PE1":
            case "PB1":
            case "TB1":
            case "PF1":
            case "PG1":
            case "PG3":
            case "PG5":
            case "TA1":
            case "AUA":
            case "MB4":
                ug.TipoCopertura = "1";
                break;
            }

            switch(codiceevento)
            {
            case "MA1":
            case "MA2":
            case "MA3":
            case "PD1":
            case "PE1":
            case "PB1":
            case "TB1":
            case "PF1":
            case "PG1":
            case "PG3":
            case "PG5":
                ug.Lavorato = false;
                break;
            }

			var DetGiorno = new Uniemensgiornodettaglio();
			DetGiorno.CodiceEvento = codiceevento;
			// Event hours are stored in hundredths, for example 3.25 becomes 325. Null or zero
			// hours leave NumeroOreEvento unset.
			if (!orevento.IsNullOrZero()) DetGiorno.NumeroOreEvento = (int?)(orevento * ore);

			if (!string.IsNullOrEmpty(infoaggevento)) DetGiorno.InfoAggEvento = infoaggevento;
			ug.Uniemensgiornodettaglio.Add(DetGiorno);
		}

		private void RegistraUniemensDifferenzeAccredito(Uniemensdipendenti dipendente, string codiceevento, short differenzeaccredito, int numerogg)
		{
			var differenze = dipendente.Uniemensdifferenzeaccredito.FirstOrDefault(z => z.CodiceEvento == codiceevento);
			if (differenze == null)
			{
				differenze = new Uniemensdifferenzeaccredito();
				dipendente.Uniemensdifferenzeaccredito.Add(differenze);
				differenze.CodiceEvento = codiceevento;
				differenze.DiffGiorniSettimAccredito = 0;
			}

			// For the MB1 to MB5 codes the day count is added in place of the given difference.
			// Repeated calls add to one record per event code.
			if ((codiceevento == "MB1") || (codiceevento == "MB2") || (codiceevento == "MB3") || (codiceevento == "MB4") || (codiceevento == "MB5")) differenzeaccredito = (short)numerogg;

			differenze.DiffGiorniSettimAccredito += differenzeaccredito;
		}

		/// <summary>
		/// Controlla le note di credito e vi associa i risultati
		/// </summary>
		/// <param name="listatotale">Lista completa dei tributi</param>
		private void ControlloCreditoErario(ObservableCollection<Model.Tributi> listatotale)
		{
			//
			// Controllo che non ci siano note di credito disponibili
			//
			foreach (var tributo in listatotale)
			{
				// Only codes 1001, 1004 and 1012 are matched against credits; every other code is
				// skipped by the continue in the default branch.
				switch (tributo.Codice)
				{
				case "1001":
				case "1004":
				case "1012":
					break;

				default:
					continue;
				}

				// Only a debit entry with an unused remainder draws on stored credits; the
				// remainder is the amount less the sum of bridator existing Utilizzi.
				if (tributo.TipoImporto == "D")
				{
					var resIRPEF = tributo.Importo;
					if (tributo.Utilizzi != null) resIRPEF -= tributo.Utilizzi.Select(s => s.Importo).Sum();
					if (resIRPEF > 0)
					{
						var listanotecredito = provider.LeggiCreditiResidui(tributo);
						if (listanotecredito.Count() > 0)
						{
							foreach (var recordcredito in listanotecredito)
							{
								var restocredito = recordcredito.Importo;
								// Each credit covers at most the remainder. Example: remainder 150
								// with credits of 100 and 80 gives uses of 100 and then 50, after
								// which the loop stops.
								if (recordcredito.Importo >= resIRPEF) restocredito = resIRPEF;
								else restocredito = recordcredito.Importo;

								var recordutilizzo = new Tributiutilizzo();
								recordutilizzo.IdTributoProvenienza = recordcredito.Id;
								recordutilizzo.Provenienza = "CI";
								recordutilizzo.Importo = restocredito;
								if (tributo.Utilizzi == null) tributo.Utilizzi = new ObservableCollection<Tributiutilizzo>();
								tributo.Utilizzi.Add(recordutilizzo);
								//
								// Controllo se il resto è stato completato
								//
								resIRPEF -= restocredito;
								if (resIRPEF <= 0) {
									break;
								}

							}
						}
					}
				}
			}
		}
	}
}
