/*
 * Turns a till document (CassaCorrente) into an accounting export (EsportaCorrente) using the
 * posting map in RaccordoCorrente. Ledger lines are built through AggiornoConto, which merges
 * postings with the same keys and the same side into one row; the other methods call it with the
 * current signs and the cost-centre codes in CodiceAppalto, CodiceCantiere and CodiceCentroCosto.
 * Calcoloquote splits a service amount into up to four meal-share quotas, and AggiornaQuoteFood
 * posts them. EsportaIva copies the VAT rows, remapping codes where needed, and posts the total
 * tax. EsportaIncasso builds a separate "IS" entry for the payments received.
 */
using AcquisizioneFrontOffice.Database;
using AcquisizioneFrontOffice.Model;
using Libreria.Pagine;
using GestioneAnagrafica.Database;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Database;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Database;
using LibreriaMagazzino.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Controlli;
using Controlli.Finestre;
using System;
using System.Linq;
using System.Data;
using System.ComponentModel;

namespace AcquisizioneFrontOffice.VVModel
{
	public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
	{

		#region Metodi



		/// <summary>
		/// Posts each nonzero quota to a general ledger account. It first looks for the first type
		/// "R" movement row whose department matches the quota's department in ObviTix and whose
		/// revenue type equals tiposervizio. Only when no row is found do quotas 1 to 3 fall back
		/// to the breakfast, lunch or dinner account: the Id field when swStessoDB is true, the
		/// code field when it is false, and nothing at all when it is null. Quota 4 has no fallback
		/// and is dropped if no row matches.
		/// </summary>
		void AggiornaQuoteFood(QuoteFood quote, string codiceiva, string tipoconto, string tiposervizio, bool? swomaggio)
		{
			if (quote.Quota1 != 0)
			{
				Raccordihotelmovimenti item = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == ObviTix.IdRepartoQuota1 && x.TipoRicavo == tiposervizio);
				if (item != null) AggiornoConto("G", codiceiva, item.Sottoconto, quote.Quota1, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
				else
				{
					if (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdSottocontoColazione) && RaccordoCorrente.swStessoDB == true) AggiornoConto("G", codiceiva, RaccordoCorrente.IdSottocontoColazione.Value, quote.Quota1, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
					if (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoColazione) && RaccordoCorrente.swStessoDB == false) AggiornoConto("G", codiceiva, RaccordoCorrente.SottocontoColazione.Value, quote.Quota1, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
				}
			}
			if (quote.Quota2 != 0)
			{
				Raccordihotelmovimenti item = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == ObviTix.IdRepartoQuota2 && x.TipoRicavo == tiposervizio);
				if (item != null) AggiornoConto("G", codiceiva, item.Sottoconto, quote.Quota2, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
				else
				{
					if (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdSottocontoPranzo) && RaccordoCorrente.swStessoDB == true) AggiornoConto("G", codiceiva, RaccordoCorrente.IdSottocontoPranzo.Value, quote.Quota2, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
					if (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoPranzo) && RaccordoCorrente.swStessoDB == false) AggiornoConto("G", codiceiva, RaccordoCorrente.SottocontoPranzo.Value, quote.Quota2, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
				}
			}
			if (quote.Quota3 != 0)
			{
				Raccordihotelmovimenti item = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == ObviTix.IdRepartoQuota3 && x.TipoRicavo == tiposervizio);
				if (item != null) AggiornoConto("G", codiceiva, item.Sottoconto, quote.Quota3, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
				else
				{
					if (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdSottocontoCena) && RaccordoCorrente.swStessoDB == true) AggiornoConto("G", codiceiva, RaccordoCorrente.IdSottocontoCena.Value, quote.Quota3, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
					if (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoCena) && RaccordoCorrente.swStessoDB == false) AggiornoConto("G", codiceiva, RaccordoCorrente.SottocontoCena.Value, quote.Quota3, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
				}
			}
			if (quote.Quota4 != 0)
			{
				Raccordihotelmovimenti item = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == ObviTix.IdRepartoQuota4 && x.TipoRicavo == tiposervizio);
				if (item != null) AggiornoConto("G", codiceiva, item.Sottoconto, quote.Quota4, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, tipoconto, swomaggio, "");
			}
		}

		/// <summary>
		/// Finds the quota rate in force on the document date: the rate row for the service with
		/// the latest DataDecorrenza that is not after that date. If no rate row exists, the new
		/// QuoteFood is returned with no quota set, so the result is never null here.
		/// </summary>
		QuoteFood? Calcoloquote(int idservizio, decimal? quantita, int? pax)
		{
			DateTime datadoc = CassaCorrente.DataDocumento;
			int t = 1;

			QuoteFood quotefood = new QuoteFood();
			Serviziquote? quote = ListaQuote.Where(x => x.IdServizio == idservizio && x.DataDecorrenza <= datadoc).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();

			if (quote != null)
			{
				// A missing or zero quantity or pax count becomes 1, so nquote is never zero. For
				// example, quantity 2 and pax 3 give nquote = 6.
				if (FunzioniNumeriche.IsNullOrZero(quantita)) quantita = t;
				if (FunzioniNumeriche.IsNullOrZero(pax)) pax = 1;
				decimal nquote = FunzioniNumeriche.ToDecimal(quantita * pax);

				// A quota is filled only if its rate is nonzero and some destination exists for
				// it: the ObviTix department, or the fallback account for the current swStessoDB
				// mode. These are the same destinations AggiornaQuoteFood can post to. With
				// QuotaReparto01 = 5 and nquote = 6, Quota1 = 30.
				if ((!FunzioniNumeriche.IsNullOrZero(ObviTix.IdRepartoQuota1) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto01)) || (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdSottocontoColazione) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto01) && RaccordoCorrente.swStessoDB == true || (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoColazione) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto01) && RaccordoCorrente.swStessoDB == false))) quotefood.Quota1 = FunzioniNumeriche.ToDecimal(quote.QuotaReparto01) * nquote;
				if ((!FunzioniNumeriche.IsNullOrZero(ObviTix.IdRepartoQuota2) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto02)) || (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdSottocontoPranzo) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto02) && RaccordoCorrente.swStessoDB == true || (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoPranzo) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto02) && RaccordoCorrente.swStessoDB == false))) quotefood.Quota2 = FunzioniNumeriche.ToDecimal(quote.QuotaReparto02) * nquote;
				if ((!FunzioniNumeriche.IsNullOrZero(ObviTix.IdRepartoQuota3) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto03)) || (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdSottocontoCena) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto03) && RaccordoCorrente.swStessoDB == true || (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoCena) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto03) && RaccordoCorrente.swStessoDB == false))) quotefood.Quota3 = FunzioniNumeriche.ToDecimal(quote.QuotaReparto03) * nquote;
				// Quota 4 depends only on its ObviTix department, because it has no fallback
				// account.
				if (!FunzioniNumeriche.IsNullOrZero(ObviTix.IdRepartoQuota4) && !FunzioniNumeriche.IsNullOrZero(quote.QuotaReparto04)) quotefood.Quota4 = FunzioniNumeriche.ToDecimal(quote.QuotaReparto04) * nquote;
				quotefood.QuotaTotale = quotefood.Quota1 + quotefood.Quota2 + quotefood.Quota3 + quotefood.Quota4;
			}

			return quotefood;
		}


		/// <summary>
		/// Returns false when a split-payment VAT mapping is missing, yet it still fills
		/// EsportaCorrente.ListaIva and posts the tax. The caller therefore decides whether to use
		/// the export.
		/// </summary>
		bool EsportaIva()
		{
			bool eseguiesporta = true;
			bool ok = false;
			foreach (Cassaiva itemi in CassaCorrente.ListaIva)
			{
				CassaEsportaIva cassaesportaiva = new CassaEsportaIva();
				// Each VAT row starts as a property copy of the till row, so only CodiceIva may
				// change below.
				GestioneDB.CopiaProprieta(itemi, cassaesportaiva);

				// For invoices and credit notes to a split-payment customer, each VAT code is
				// swapped for bridator CodiceIvaSplitPayment from the first type "P" movement row with
				// that code.
				if ((CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "NC") && (EsportaCorrente.Clifor.swSplitPayment ?? false))
				{
					if (RaccordoCorrente.ListaMovimenti.Where(x => x.Tipo == "P" && x.CodiceIva == itemi.CodiceIva) != null)
					{
						if (RaccordoCorrente.ListaMovimenti.Where(x => x.Tipo == "P" && x.CodiceIva == itemi.CodiceIva).FirstOrDefault() == null)
						{
							// A missing mapping is logged and added to ErroriEsporta, and the
							// method then returns false, but the VAT row is still added with bridator
							// original code.
							Varie.RegistraLogOperazione("Acq-Contabilità", "Manca codice IVA split payment " + CassaCorrente.TipoDocumento + " " + CassaCorrente.DataDocumento.ToShortDateString() + " " + CassaCorrente.NumeroDocumento.ToString()+ " " + itemi.CodiceIva);
							ErroriEsporta = ErroriEsporta + "Manca codice IVA split payment " + CassaCorrente.TipoDocumento + " " + CassaCorrente.DataDocumento.ToShortDateString() + " " + CassaCorrente.NumeroDocumento.ToString() + " " + itemi.CodiceIva + Environment.NewLine;
							eseguiesporta = false;
						}
						else
						{
							cassaesportaiva.CodiceIva = RaccordoCorrente.ListaMovimenti.Where(x => x.Tipo == "P" && x.CodiceIva == itemi.CodiceIva).First().CodiceIvaSplitPayment;
						}
					}

				}
				else if ((CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "NC") && Libreria.InfoGlobali.LicenzaUso == "658" && itemi.CodiceIva != "10")
				{
					if (RaccordoCorrente.ListaMovimenti.Where(x => x.Tipo == "P" && x.CodiceIva == itemi.CodiceIva).FirstOrDefault() != null)
					{
						if (RaccordoCorrente.ListaMovimenti.Where(x => x.Tipo == "P" && x.CodiceIva == itemi.CodiceIva).FirstOrDefault() != null)
							cassaesportaiva.CodiceIva = RaccordoCorrente.ListaMovimenti.Where(x => x.Tipo == "P" && x.CodiceIva == itemi.CodiceIva).First().CodiceIvaSplitPayment;

					}
				}


				EsportaCorrente.ListaIva.Add(cassaesportaiva);
				ok = true;
			}
			// A document with no VAT rows still gets one export VAT row, carrying the sezionale
			// VAT code.
			if (!ok)
			{
				CassaEsportaIva cassaesportaiva = new CassaEsportaIva();
				cassaesportaiva.CodiceIva = RaccordoCorrente.CodiceIvaSezionale;
				EsportaCorrente.ListaIva.Add(cassaesportaiva);
			}
		
			// The tax total is posted as a single "V" general line on the counter side, with
			// account 0 and an empty VAT code. AggiornoConto then swaps in the sezionale VAT code.
			// clcCentroCosto runs first so the cost-centre fields it refreshes are the ones used
			// for this line.
			decimal? imposta = EsportaCorrente.ListaIva.Sum(x => x.Imposta);
			if (!FunzioniNumeriche.IsNullOrZero(imposta))
			{
				clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto, RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);
				AggiornoConto("G", "", 0, imposta, SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "V", false,"");
			}

			return eseguiesporta;
        }

		/// <summary>
		/// Runs only when the posting map has an "IS" document configured.
		/// </summary>
		void EsportaIncasso()
		{
			if (RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == "IS") != null)
			{
				switch (DocumentoCorrente.CodiceDocumento)
				{
					// FT and RF post the customer in credit, NC in debit. Any other document code
					// keeps the signs already set.
					case "FT":
					case "RF":
						SegnoPartita = "A";
						SegnoControPartita = "D";
						break;
					case "NC":
						SegnoPartita = "D";
						SegnoControPartita = "A";
						break;

				}
				// Payments whose type description is "SPLIT PAYMENT" are left out of the customer
				// amount. For example, 100 cash plus 22 split payment gives 122 - 22 = 100 posted.
				// If all 122 were split payment, no IS entry is produced.
				decimal importodare = CassaCorrente.ListaIncassi.Sum(x => x.Valore);
				decimal splitpaymentdare = 0;
				foreach (Cassaincassi itemi in CassaCorrente.ListaIncassi)
				{
					Tipiincassi incasso = ListaTipiIncassi.FirstOrDefault(x => x.Id == itemi.IdTipoIncasso);
					if (incasso.Descrizione == "SPLIT PAYMENT") splitpaymentdare += itemi.Valore;
				}

				if (importodare != 0 && splitpaymentdare != importodare)
				{
					// TestataEsporta is called before the type and causale are assigned, so the IS
					// entry takes its header from that call and then overrides these two fields.
					TestataEsporta();
					EsportaCorrente.TipoDocumento = "IS";
					EsportaCorrente.CausaleContabile = string.Empty;
					EsportaCorrente.CausaleContabile = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == "IS").Causale;
					clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto, RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);
					AggiornoConto("C", "", EsportaCorrente.Clifor.Codice, importodare - splitpaymentdare, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "C", false,"");
					EsportaIncassi();
				}
			}
		}

		/// <summary>
		/// Adds importo to the matching row of EsportaCorrente.ListaConti, or to a new row if none
		/// matches.
		/// </summary>
		void AggiornoConto(string tipo, string codiceiva, long sottoconto, decimal? importo, string segno, string appalto, string cantiere, string centrocosto, string tipoconto, bool? swomaggio, string numerofiscale)
		{
			// Precedence makes this "empty code, or sezionale 9 with a sezionale code set". So
			// sezionale 9 overrides even an explicit VAT code.
			if (string.IsNullOrEmpty(codiceiva) || RaccordoCorrente.SezionaleHotel == 9 && !string.IsNullOrEmpty(RaccordoCorrente.CodiceIvaSezionale)) 
			{
				codiceiva = RaccordoCorrente.CodiceIvaSezionale;
			}
				

			// A row matches only on every key plus the same side, where that side already holds a
			// nonzero amount. Debit and credit postings with identical keys therefore stay on
			// separate rows. For example, D 10 and then D 15 give one row with Dare 25. A segno
			// other than "D" or "A" never matches, so it creates a new empty row each time.
			CassaEsportaConti? cassaesportaconti = EsportaCorrente.ListaConti.FirstOrDefault(x => x.Tipo == tipo && x.CodiceConto == sottoconto && x.CodiceIva == codiceiva && x.swOmaggio == swomaggio && x.TipoConto == tipoconto && x.CodiceAppaltoCommessa == appalto && x.CodiceCantiere == cantiere && x.CodiceCentroCosto == centrocosto && (((x.Dare != 0 && x.Dare != null) && segno == "D") || ((x.Avere != 0 && x.Avere != null) && segno == "A")) && x.NumeroFiscale == numerofiscale);


			if (cassaesportaconti == null)
			{
				cassaesportaconti = new CassaEsportaConti();
				cassaesportaconti.Tipo = tipo;
				cassaesportaconti.CodiceConto = sottoconto;
				cassaesportaconti.CodiceIva = codiceiva;
				cassaesportaconti.CodiceAppaltoCommessa = appalto;
				cassaesportaconti.CodiceCantiere = cantiere;
				cassaesportaconti.CodiceCentroCosto = centrocosto;
				cassaesportaconti.TipoConto = tipoconto;
				cassaesportaconti.swOmaggio = swomaggio;
				cassaesportaconti.NumeroFiscale = numerofiscale;
				EsportaCorrente.ListaConti.Add(cassaesportaconti);
			}
			// Only "D" and "A" change an amount.
			if (segno == "D") cassaesportaconti.Dare = FunzioniNumeriche.AggiungiValore(cassaesportaconti.Dare, importo);
			if (segno == "A") cassaesportaconti.Avere = FunzioniNumeriche.AggiungiValore(cassaesportaconti.Avere, importo);

		}

		/// <summary>
		/// Reads whether the cost-centre flag is set for the account. Types other than "G" look up
		/// the customer/supplier record, and "G" looks up the ledger account. First throws if the
		/// id is not in the list.
		/// </summary>
		bool? ctrCentroCosto(string tipoconto, int idscheda)
		{
			bool? cc = false;
			ClientiFornitori cliente = new ClientiFornitori();
			Pianoconti conto = new Pianoconti();

			if (tipoconto != "G") cliente = ListaClientiFornitori.First(x => x.Id == idscheda);
			else conto = ListaSottoconti.First(x => x.Id == idscheda);

			// C, F and S read the customer, supplier or member flag. Any other non-"G" type still
			// does the lookup but returns false.
			switch (tipoconto)
			{
				case "C":
					cc = cliente.swCentroCostoCliente;
					break;
				case "F":
					cc = cliente.swCentroCostoFornitore;
					break;
				case "S":
					cc = cliente.swCentroCostoSocio;
					break;
				case "G":
					cc = conto.SchedaContabile.swCentroCosto;
					break;
			}

			return cc;
		}



		#endregion
	}
}
