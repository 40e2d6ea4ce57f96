using Libreria;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using static Libreria.FunzioniNumeriche;

using Model = CalcoloCedolini.Model;

namespace CalcoloCedolini.VVModel;
public partial class CalcoloCedoliniVVM: INotifyPropertyChanged
{
    /// <summary>
    /// Calcolo dei rimborsi e delle trattenute da 730 per il dipendente
    /// </summary>
    void Calcolo730()
    {
		// Interest rate applied per month of deferral to every withheld instalment; it is
		// multiplied by (MeseCorrente - 7), so months up to July carry no interest.
		Decimal im3213 = 0.0033M;
		// First month of 730 processing. It defaults to July, and MeseIniziale replaces it only
		// when it is between 6 and 12; any other value is ignored.
		int MeseINPSTR = 7;
		if (DipendenteCorrente.Dati730.MeseIniziale != null)
			if (DipendenteCorrente.Dati730.MeseIniziale >= 6 &&
					DipendenteCorrente.Dati730.MeseIniziale <= 12)
				MeseINPSTR = DipendenteCorrente.Dati730.MeseIniziale.Value;

		// 730 items are handled only on payslips flagged swRateo730, of a type other than "A", and
		// from the first 730 month onward. Earlier months leave every AF field of the footer
		// untouched.
		if (CedolinoCorrente.swRateo730.GetValueOrDefault()
					&& CedolinitipiCorrente.Tipo != "A"
					&& MeseCorrente >= MeseINPSTR)
		{
			Decimal datoNumerico = 0;
			Decimal DatoStoricoNumerico = 0;
			Decimal diff = 0;
			Decimal SommaIntRegCom = 0;
			Decimal ImpMensile = 0;
			int nrate = 1;

			// Number of instalments is 1 to 6; null, zero or a value above 6 falls back to a
			// single instalment.
			if (DipendenteCorrente.Dati730.NumeroRate != null && DipendenteCorrente.Dati730.NumeroRate != 0 && DipendenteCorrente.Dati730.NumeroRate <= 6)
				nrate = DipendenteCorrente.Dati730.NumeroRate.Value;
			// Credits are refunded in one go, never split over instalments. Only the part not yet
			// refunded on earlier payslips (diff) is paid, so re-running a month with the same
			// history pays nothing more.
			if (!DipendenteCorrente.Dati730.IrpefDaRimborsare.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.IrpefDaRimborsare;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpef");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					AggiungiVoceCorpoAutomatica("A", 3, diff, null);
					CedolinoCorrente.Piede.AFCreditoIrpef = diff;
				}
			}
			if (!DipendenteCorrente.Dati730.IrpefDaRimborsareConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.IrpefDaRimborsareConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					AggiungiVoceCorpoAutomatica("A", 53, diff, null);
					CedolinoCorrente.Piede.AFCreditoIrpefConiuge = diff;
				}
			}
			// Employee and spouse amounts of the same kind are summed into one body item, while
			// the footer keeps them apart. SommaIntRegCom is reset before each kind so totals
			// never leak into the next item.
			SommaIntRegCom = 0;
			if (!DipendenteCorrente.Dati730.AddizRegionaleDaRimborsare.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizRegionaleDaRimborsare;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefRegionale");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoIrpefRegionale = diff;
				}
			}
			if (!DipendenteCorrente.Dati730.AddizRegionaleDaRimborsareConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizRegionaleDaRimborsareConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefRegionaleConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoIrpefRegionaleConiuge = diff;
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 15, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			if (!DipendenteCorrente.Dati730.AddizComunaleDaRimborsare.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizComunaleDaRimborsare;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefComunale");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoIrpefComunale = diff;
				}
			}
			if (!DipendenteCorrente.Dati730.AddizComunaleDaRimborsareConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizComunaleDaRimborsareConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefComunaleConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoIrpefComunaleConiuge = diff;
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 18, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			if (!DipendenteCorrente.Dati730.CedolareSeccaDaRimborsare.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.CedolareSeccaDaRimborsare;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoCedolareSecca");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoCedolareSecca = diff;
				}
			}
			if (!DipendenteCorrente.Dati730.CedolareSeccaDaRimborsareConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.CedolareSeccaDaRimborsareConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoCedolareSeccaConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoCedolareSeccaConiuge = diff;
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 56, SommaIntRegCom, null);
			// Second advance instalments are withheld only on the November payslip, and only when
			// the difference is positive; a history larger than the 730 amount never produces a
			// reversal here.
			if (MeseCorrente == 11)
			{
				SommaIntRegCom = 0;
				if (!DipendenteCorrente.Dati730.SecondaRataAcconto.IsNullOrZero())
				{
					datoNumerico = (Decimal)DipendenteCorrente.Dati730.SecondaRataAcconto;
					DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefAcconto2");
					diff = datoNumerico - DatoStoricoNumerico;
					if (diff > 0)
					{
						SommaIntRegCom = SommaIntRegCom + diff;
						CedolinoCorrente.Piede.AFIrpefAcconto2 = diff;
					}
				}
				if (!DipendenteCorrente.Dati730.SecondaRataAccontoConiuge.IsNullOrZero())
				{
					datoNumerico = (Decimal)DipendenteCorrente.Dati730.SecondaRataAccontoConiuge;
					DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefAcconto2Coniuge");
					diff = datoNumerico - DatoStoricoNumerico;
					if (diff > 0)
					{
						SommaIntRegCom = SommaIntRegCom + diff;
						CedolinoCorrente.Piede.AFIrpefAcconto2Coniuge = diff;
					}
				}
				if (SommaIntRegCom != 0)
					AggiungiVoceCorpoAutomatica("A", 7, SommaIntRegCom, null);
				SommaIntRegCom = 0;
				if (!DipendenteCorrente.Dati730.SecondoAccontoCedolareSecca.IsNullOrZero())
				{
					datoNumerico = (Decimal)DipendenteCorrente.Dati730.SecondoAccontoCedolareSecca;
					DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaAcconto2");
					diff = datoNumerico - DatoStoricoNumerico;
					if (diff > 0)
					{
						SommaIntRegCom = SommaIntRegCom + diff;
						CedolinoCorrente.Piede.AFCedolareSeccaAcconto2 = diff;
					}
				}
				if (!DipendenteCorrente.Dati730.SecondoAccontoCedolareSeccaConiuge.IsNullOrZero())
				{
					datoNumerico = (Decimal)DipendenteCorrente.Dati730.SecondoAccontoCedolareSeccaConiuge;
					DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaAcconto2Coniuge");
					diff = datoNumerico - DatoStoricoNumerico;
					if (diff > 0)
					{
						SommaIntRegCom = SommaIntRegCom + diff;
						CedolinoCorrente.Piede.AFCedolareSeccaAcconto2Coniuge = diff;
					}
				}
				if (SommaIntRegCom != 0)
					AggiungiVoceCorpoAutomatica("A", 58, SommaIntRegCom, null);
			}
			Decimal INPS = 0;
			// History is read even when the 730 amount is null or zero. In that case datoNumerico
			// stays 0 and diff becomes the negative of what was already withheld, which reverses
			// it on this payslip.
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpef");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.IrpefDaTrattenere.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.IrpefDaTrattenere;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				// Instalment amount is the whole 730 figure divided by nrate, not the remaining
				// difference. Example: 100.00 over 3 instalments starting in July gives 33.33 in
				// July and August.
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				// In the last instalment month (nrate + MeseINPSTR - 1) and in December or later,
				// the whole remaining difference is withheld. This absorbs rounding: 100.00 -
				// 66.66 = 33.34 in September. It also closes any balance left by late starts in
				// December.
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				// Withholdings go on body item 1 and the AFIrpef footer field; the footer value is
				// what DatoStorico reads back on later payslips.
				if (ImpMensile != 0)
				{
					AggiungiVoceCorpoAutomatica("A", 1, ImpMensile, null);
					CedolinoCorrente.Piede.AFIrpef = ImpMensile;
					// Interest is added only on positive instalments after July. Example: 300.00
					// withheld in September gives 300.00 * 0.0033 * 2 = 1.98.
					if (MeseCorrente > 7 && ImpMensile > 0)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			// The spouse amount is processed only when present and diff is positive, so unlike the
			// employee's own tax, a lower spouse figure never reverses earlier withholdings.
			if (!DipendenteCorrente.Dati730.IrpefDaTrattenereConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.IrpefDaTrattenereConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					AggiungiVoceCorpoAutomatica("A", 51, ImpMensile, null);
					CedolinoCorrente.Piede.AFIrpefConiuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}

			SommaIntRegCom = 0;
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefRegionale");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.AddizRegionaleDaTrattenere.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizRegionaleDaTrattenere;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				// Regional and municipal surtaxes follow the same instalment rule as the tax
				// above; employee and spouse parts accumulate into SommaIntRegCom and go on item
				// 14.
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefRegionale = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefRegionaleConiuge");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.AddizRegionaleDaTrattenereConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizRegionaleDaTrattenereConiuge;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefRegionaleConiuge = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 14, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefComunale");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.AddizComunaleDaTrattenere.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizComunaleDaTrattenere;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				// For the employee's own municipal surtax, a negative difference on an adjustment
				// payslip (swConguaglio) is returned in full at once, instead of one instalment at
				// a time.
				if (((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12) ||
					(diff < 0 && CedolinoCorrente.swConguaglio.GetValueOrDefault()))
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefComunale = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefComunaleConiuge");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.AddizComunaleDaTrattenereConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizComunaleDaTrattenereConiuge;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefComunaleConiuge = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile != 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 17, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			// This condition holds when the 730 advance is non-null and non-zero, or on the
			// December payslip when LicenzaUso is "28". In the second case the value may be null,
			// which is why ToDecimal is used instead of a cast.
			if (!((DipendenteCorrente.Dati730.AccontoComunaleDaTrattenere.IsNullOrZero() == false || (MeseCorrente == 12 && InfoGlobali.LicenzaUso == "28")) == false)){ 
				datoNumerico = ToDecimal(DipendenteCorrente.Dati730.AccontoComunaleDaTrattenere);
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFAccontoIrpefComunale");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					// With a zero 730 amount and earlier history, ImpMensile starts at 0. Only in
					// the last instalment month or in December does it become the negative diff.
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFAccontoIrpefComunale = ImpMensile;
					if (ImpMensile > 0)
					{
						if (MeseCorrente > 7)
							INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
					}
				}
			}
			if (!((DipendenteCorrente.Dati730.AccontoComunaleDaTrattenereConiuge.IsNullOrZero() == false || (MeseCorrente == 12 && InfoGlobali.LicenzaUso == "28")) == false))
			{
				datoNumerico = ToDecimal(DipendenteCorrente.Dati730.AccontoComunaleDaTrattenereConiuge);
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFAccontoIrpefComunaleConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFAccontoIrpefComunaleConiuge = ImpMensile;
					if (ImpMensile > 0)
					{
						if (MeseCorrente > 7)
							INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
					}
				}
			}
			if (SommaIntRegCom != 0)
			{
				AggiungiVoceCorpoAutomatica("A", 34, SommaIntRegCom, null);
			}
			// First advance instalments for the employee and spouse are read from history even
			// when absent from the 730. They are summed on item 5.
			SommaIntRegCom = 0;
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefAcconto1");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.PrimaRataAcconto.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.PrimaRataAcconto;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefAcconto1 = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefAcconto1Coniuge");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.PrimaRataAccontoConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.PrimaRataAccontoConiuge;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefAcconto1Coniuge = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 5, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			// Separate taxation and substitute tax advances are processed only for positive
			// differences, so amounts already withheld are never returned here.
			if (!DipendenteCorrente.Dati730.AccontoTassazioneSeparata.IsNullOrZero() && DipendenteCorrente.Dati730.AccontoTassazioneSeparata != 0)
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AccontoTassazioneSeparata;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFTassazioneSeparata");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFTassazioneSeparata = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (!DipendenteCorrente.Dati730.AccontoTassazioneSeparataConiuge.IsNullOrZero() && DipendenteCorrente.Dati730.AccontoTassazioneSeparataConiuge != 0)
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AccontoTassazioneSeparataConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFTassazioneSeparataConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFTassazioneSeparataConiuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 12, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			if (!DipendenteCorrente.Dati730.ImpostaSostStraordinario.IsNullOrZero() && DipendenteCorrente.Dati730.ImpostaSostStraordinario != 0)
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.ImpostaSostStraordinario;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFImpostaSostitutiva");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFImpostaSostitutiva = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (!DipendenteCorrente.Dati730.ImpostaSostStraordinarioConiuge.IsNullOrZero() && DipendenteCorrente.Dati730.ImpostaSostStraordinarioConiuge != 0)
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.ImpostaSostStraordinarioConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFImpostaSostitutivaConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFImpostaSostitutivaConiuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 54, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			// The employee flat-rate tax uses the same December and licence "28" condition as the
			// municipal advance; the spouse part below needs a non-zero 730 value.
			if (!((DipendenteCorrente.Dati730.CedolareSeccaDaTrattenere.IsNullOrZero() == false || (MeseCorrente == 12 && InfoGlobali.LicenzaUso == "28")) == false))
			{
				datoNumerico = ToDecimal(DipendenteCorrente.Dati730.CedolareSeccaDaTrattenere);
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSecca");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFCedolareSecca = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (!DipendenteCorrente.Dati730.CedolareSeccaDaTrattenereConiuge.IsNullOrZero())
			{
				datoNumerico = ToDecimal(DipendenteCorrente.Dati730.CedolareSeccaDaTrattenereConiuge);
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFCedolareSeccaConiuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 55, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			// First flat-rate advances are withheld only for positive differences, summed on item
			// 57.
			if (!DipendenteCorrente.Dati730.PrimoAccontoCedolareSecca.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.PrimoAccontoCedolareSecca;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaAcconto1");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFCedolareSeccaAcconto1 = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (!DipendenteCorrente.Dati730.PrimoAccontoCedolareSeccaConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.PrimoAccontoCedolareSeccaConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaAcconto1Coniuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFCedolareSeccaAcconto1Coniuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 57, SommaIntRegCom, null);
			// Interest from all withheld items is totalled into one body item 13 and stored in
			// AFInteressi. It is recalculated from this payslip's instalments only, not cumulated
			// from history.
			if (INPS != 0)
			{
				AggiungiVoceCorpoAutomatica("A", 13, INPS, null);
				CedolinoCorrente.Piede.AFInteressi = INPS;
			}
		}
    }

}
