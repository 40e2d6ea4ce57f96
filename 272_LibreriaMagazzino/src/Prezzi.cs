/*
 * Computes stock values and selling and purchase prices for articles. CalcoloCMP and CalcoloFiFo
 * value stock from movement lines: CalcoloCMP keeps a running weighted average, and CalcoloFiFo
 * prices the newest loads that cover the stock on hand. RicavoMinimo turns a minimum margin into a
 * price. Each of the three price entry points stores the caller's request object and the article
 * in shared static fields, then calls private helpers that read and update that same request in a
 * fixed cascade: net price lists, discount tables, promotions and cost fallbacks. Most steps act
 * only while Prezzo is still zero, and TipoCalcolo collects codes that record which source
 * produced the price.
 */
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using promozioniarticoli = Libreria.Model.promozioniarticoli;

namespace LibreriaMagazzino
{
	public static partial class Prezzi
	{
		/// <summary>
		/// Shared request object. Each public price entry point replaces it with the caller's
		/// instance, and every private helper reads and writes it, so the helpers only make sense
		/// when called from one of those entry points after it has been assigned.
		/// </summary>
		public static CalcoloPrezzi CalcoloPrezzi = new CalcoloPrezzi();

		/// <summary>
		/// Article of the current request, reloaded by each price entry point. The discount,
		/// promotion and unit helpers read its purchase price, codes, goods group and unit data
		/// from here.
		/// </summary>
		public static Articoli articolo = new Articoli();
		/// <summary>
		/// Unit row of the article that matches the requested unit. Only CalcoloPrezzoCLiente
		/// assigns it in this class. CtrUm reads it and does nothing when it is null.
		/// </summary>
		public static Articoliunitamisure um = new Articoliunitamisure();

		/// <summary>
		/// Replays the movements in list order as a running weighted average cost and returns the
		/// unit average. A load adds its quantity and total and recomputes the mean; an unload
		/// takes value out at the current mean. Example: an opening of 10 units worth 100 (mean 10)
		/// plus a load of 10 totalling 140 gives 20 units worth 240, mean 12. An unload of 5 then
		/// removes 5 × 12 = 60, leaving 15 units worth 180, and the mean stays 12.
		/// </summary>
		public static decimal CalcoloCMP(ObservableCollection<Movimentimagazzinofifo> listamovimenti,
			GiacenzeCalcolo giacenza, byte? cifredecimali)
		{
			decimal mdvalore = 0;
			decimal mdquantita = 0;
			decimal mdtotale = 0;
			decimal mdtotaleacquisto = 0;
			decimal mdscarico = 0;
			decimal mdtotscarico = 0;
			int mscarico = 1;
			// A null or zero precision falls back to 5 decimals for the mean. The value of each
			// unload is always rounded to 2 decimals, whatever this setting is.
			if (cifredecimali.IsNullOrZero()) cifredecimali = 5;
			// The opening balance seeds the totals only when both its quantity and its value are
			// non-zero. Otherwise the replay starts from nothing and InizialeMedia is ignored.
			if (giacenza.InizialeQuantita != 0 && giacenza.InizialeValore != 0)
			{
				mdquantita = giacenza.InizialeQuantita;
				mdtotale = giacenza.InizialeValore;
				mdvalore = giacenza.InizialeMedia;
			}

			foreach (var item in listamovimenti)
			{
				// Reset on every row so that the sign flip of an earlier R row does not carry over
				// to the next one.
				mscarico = 1;
				// A "R" row reverses the sign of bridator movement, so a returned load lowers quantity
				// and value and a returned unload raises them.
				if (item.TipoRigo == "R") mscarico = -1;
				// Only the "+" and "-" signs change the running totals. Any other sign leaves them
				// as they are, but the negative check below still runs for that row.
				switch (item.EsistenzaQuantita)
				{
					case "+":
						if (item.Quantita != null) mdquantita = mdquantita + item.Quantita.Value * mscarico;
						if (item.Totale != null) mdtotale = mdtotale + item.Totale.Value * mscarico;
						// When the quantity lands on exactly zero the mean is not recomputed, so
						// the last mean is kept and used to value the next unload.
						if (mdquantita != 0)
							mdvalore = FunzioniNumeriche.Arrotonda(mdtotale / mdquantita, (int)cifredecimali);
						break;
					case "-":
						// An unload is valued at the mean reached so far, not at its own price,
						// and its Totale is never read.
						mdscarico = mdvalore;
						mdtotscarico = 0;
						if (item.Quantita != null)
						{
							mdtotscarico = FunzioniNumeriche.Arrotonda(item.Quantita.Value * mdscarico * mscarico, 2);
							mdquantita = mdquantita - item.Quantita.Value * mscarico;
						}

						mdtotale = mdtotale - mdtotscarico;
						if (mdquantita != 0)
							mdvalore = FunzioniNumeriche.Arrotonda(mdtotale / mdquantita, (int)cifredecimali);
						break;
				}

				// A negative balance wipes quantity, total and mean. The next load then starts a
				// fresh average at its own unit cost.
				if (mdquantita < 0)
				{
					mdvalore = 0;
					mdquantita = 0;
					mdtotale = 0;
				}
			}

			mdvalore = FunzioniNumeriche.Arrotonda(mdvalore, (int)cifredecimali);
			return mdvalore;
		}

		/// <summary>
		/// Price that keeps a minimum margin on the sale price above the last cost. A margin below
		/// 100 becomes the markup on cost 10000 / (100 - margin) - 100; a value of 100 or more is
		/// used directly as a markup percentage. Example: margin 20 gives 10000 / 80 - 100 = 25, so
		/// a cost of 80 becomes 80 + 20 = 100, and 20 is 20 percent of 100. Only the added amount
		/// is rounded, to CifreDecimaliPrezzo.
		/// </summary>
		public static decimal RicavoMinimo(decimal ricaricaminima, decimal costoultimo, Dgmagazzino dgm)
		{
			decimal val = ricaricaminima;
			if (ricaricaminima < 100) val = 10000 / (100 - ricaricaminima) - 100;
			return costoultimo + FunzioniNumeriche.Arrotonda(costoultimo * val / 100, (int)dgm.CifreDecimaliPrezzo);
		}

		/// <summary>
		/// The movement lines of the item in the warehouse and year (delivery date) for the FIFO
		/// value, newest first: the stock still held is the last loaded. Each line carries the
		/// stock sign of its document type, quantity, unit price and taxable total. Sezionale 0
		/// takes every section.
		/// </summary>
		public static ObservableCollection<Movimentimagazzinofifo> GetMovimentiArticoliFiFo(int idarticolo, int esercizio, int iddeposito, int sezionale)
		{
			ObservableCollection<Movimentimagazzinofifo> lista = new ObservableCollection<Movimentimagazzinofifo>();
			string sqlquery = "select movimentimagazzinoarticoli.Id, movimentimagazzinoarticoli.TipoRigo, movimentimagazzinoarticoli.IdDocumentoMagazzino, documentimagazzino.EsistenzaQuantita, ";
			sqlquery += "movimentimagazzinoarticoli.Quantita, movimentimagazzinoarticoli.PrezzoUnitario, movimentimagazzinoarticoli.TotaleImponibile, ";
			sqlquery += "movimentimagazzino.DataConsegnaMerce, movimentimagazzino.NumeroDocumento ";
			sqlquery += "from movimentimagazzinoarticoli ";
			sqlquery += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
			sqlquery += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
			// The document type supplies the stock sign of each line. Lines of any sign are
			// returned, but CalcoloFiFo only consumes those marked "+".
			sqlquery += "where movimentimagazzinoarticoli.IdArticolo = @idarticolo and movimentimagazzinoarticoli.IdDeposito = @iddeposito ";
			// esercizio is matched against the calendar year of the delivery date, not of the
			// document date.
			sqlquery += "and Year(movimentimagazzino.DataConsegnaMerce) = @esercizio and (@sezionale = 0 or movimentimagazzino.Sezionale = @sezionale) ";
			// The document number breaks ties between lines delivered on the same date. The reader
			// takes it as a string, so the descending order follows the column's text ordering.
			sqlquery += "order by movimentimagazzino.DataConsegnaMerce desc, movimentimagazzino.NumeroDocumento desc";
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, System.Data.DbType.Int32));
					// The raw command runs on the context's own connection, which must be open
					// before ExecuteReader is called.
					db.Database.OpenConnection();
					using (DbDataReader result = command.ExecuteReader())
					{
						while (result.Read())
						{
							Movimentimagazzinofifo riga = new Movimentimagazzinofifo();
							// Id, IdDocumentoMagazzino and DataConsegnaMerce are cast without a
							// DBNull check, so these columns must hold a value. The other fields
							// keep their defaults when their column is null.
							riga.Id = (int)result["Id"];
							if (result["TipoRigo"] != DBNull.Value) riga.TipoRigo = (string)result["TipoRigo"];
							riga.IdDocumentoMagazzino = (int)result["IdDocumentoMagazzino"];
							if (result["EsistenzaQuantita"] != DBNull.Value) riga.EsistenzaQuantita = (string)result["EsistenzaQuantita"];
							if (result["Quantita"] != DBNull.Value) riga.Quantita = (decimal)result["Quantita"];
							if (result["PrezzoUnitario"] != DBNull.Value) riga.PrezzoUnitario = (decimal)result["PrezzoUnitario"];
							if (result["TotaleImponibile"] != DBNull.Value) riga.Totale = (decimal)result["TotaleImponibile"];
							riga.DataDocumento = (DateTime)result["DataConsegnaMerce"];
							if (result["NumeroDocumento"] != DBNull.Value) riga.NumeroDocumento = (string)result["NumeroDocumento"];
							lista.Add(riga);
						}
						result.Close();
					}
				}
			}
			return lista;
		}

		/// <summary>
		/// Values the stock on hand by the loads still in it. It walks the year's movements newest
		/// first, taking whole loads while they fit and a slice of the first load that does not,
		/// then returns the average unit value. Example: stock 15, newest load 10 units totalling
		/// 120, next load 8 units at 11. That gives 120 + 5 × 11 = 175, and 175 / 15 = 11.67 at 2
		/// price decimals.
		/// </summary>
		public static decimal CalcoloFiFo(int eserciziocorrente, decimal esistenza, int idarticolo, int iddeposito,
			decimal valoreiniziale, decimal valorecarico, decimal valoreultimo, decimal valoreinterno, int sezionale,
			Dgmagazzino dgm)
		{
			decimal valrit = 0;
			decimal mdesistenza = esistenza;
			// Zero or negative stock is valued at zero. This guard also keeps the final division
			// by esistenza from dividing by zero.
			if (esistenza <= 0) return 0;
			var listamovimenti = GetMovimentiArticoliFiFo(idarticolo, eserciziocorrente, iddeposito, sezionale);
			foreach (var x in listamovimenti)
			{
				// Unloads and unsigned lines are skipped: they neither add value nor reduce the
				// stock still to be covered.
				if (x.EsistenzaQuantita == "+")
				{
					// A whole load is taken at its stored taxable total, and a partial one at
					// quantity × unit price rounded to 2 decimals, so the two bases can differ for
					// the same row.
					if (mdesistenza >= x.Quantita)
					{
						valrit = valrit + x.Totale.Value;
						mdesistenza = mdesistenza - x.Quantita.Value;
					}
					else
					{
						valrit = valrit + FunzioniNumeriche.Arrotonda((mdesistenza * x.PrezzoUnitario).Value, 2);
						mdesistenza = 0;
					}
				}

				if (mdesistenza == 0) break;
			}

			// Stock older than the year's loads is valued at valoreiniziale, but only for the part
			// the loads did not cover.
			if (mdesistenza != 0) valrit += FunzioniNumeriche.Arrotonda(mdesistenza * valoreiniziale, 2);
			// If nothing produced a value, each of the following lines tries another amount times
			// valoreiniziale in turn, and the first non-zero product is kept.
			if (valrit == 0) valrit = FunzioniNumeriche.Arrotonda(esistenza * valoreiniziale, 2);
			if (valrit == 0) valrit = FunzioniNumeriche.Arrotonda(valorecarico * valoreiniziale, 2);
			if (valrit == 0) valrit = FunzioniNumeriche.Arrotonda(valoreultimo * valoreiniziale, 2);
			if (valrit == 0) valrit = FunzioniNumeriche.Arrotonda(valoreinterno * valoreiniziale, 2);
			// The total is divided back by the whole stock, giving a unit value at
			// CifreDecimaliPrezzo decimals.
			valrit = FunzioniNumeriche.Arrotonda(valrit / esistenza, (int)dgm.CifreDecimaliPrezzo);
			return valrit;
		}

		/// <summary>
		/// Resolves a customer's selling price into PrezziCalcolo, which is also the returned
		/// object. The order is: the customer's list (base net list, alternative net list, then
		/// discount tables), the alternative sales list by recursion, the article's own sale price,
		/// promotions, and finally the last price charged to the customer. Most steps act only
		/// while Prezzo is zero. Discounts also run when the list has swCumuloPrezziSconto set, and
		/// promotions always run, so they can replace the price and discounts found before them.
		/// </summary>
		public static CalcoloPrezzi CalcoloPrezzoCLiente(CalcoloPrezzi PrezziCalcolo, Dgmagazzino dgm)
		{
			// Stores the request and reloads the article and the requested unit into the shared
			// fields that every helper below reads.
			CalcoloPrezzi = PrezziCalcolo;
			articolo = ArchiviProvider.GetArticolo(CalcoloPrezzi.IdArticolo);
			um = articolo.ListaUnitaMisure.FirstOrDefault(x =>
				x.IdUnitaMisure == CalcoloPrezzi.IdUnitaMisura && x.IdArticolo == CalcoloPrezzi.IdArticolo);
			// listino starts as an empty object rather than null. When the request has no list it
			// stays that empty object and is passed on to the promotion step.
			Listinovendita listino = new Listinovendita();
			if (CalcoloPrezzi.Listino.HasValue)
			{
				// LeggiListinoCliente returns null for a null or zero id or an unknown list, and
				// null skips every list-based step below.
				listino = LeggiListinoCliente(PrezziCalcolo.Listino);
				if (listino != null)
				{
					// The base net list is searched first. The alternative net list is tried only
					// when the base list yields no price.
					if (!listino.IdListinoBase.IsNullOrZero()) CercaPrezzoListino(listino.IdListinoBase.Value, listino);
					if (CalcoloPrezzi.Prezzo == 0 && !listino.IdListinoAlternativo.IsNullOrZero())
						CercaPrezzoListino(listino.IdListinoAlternativo.Value, listino);
					// Discount tables run either to find a price or, when the list cumulates
					// prices and discounts, to add discounts on top of a net price already found.
					if (CalcoloPrezzi.Prezzo == 0 || listino.swCumuloPrezziSconto == true)
						CercaPrezzoSconti(listino, dgm);
				}

				if (CalcoloPrezzi.Prezzo == 0)
				{
					// Recursive call on the alternative sales list. It re-reads the article and
					// unit and reassigns the shared fields. The list id is put back afterwards so
					// the caller still sees bridator own list.
					if (listino != null && !listino.IdListinoVenditaAlternativo.IsNullOrZero())
					{
						CalcoloPrezzi.Listino = listino.IdListinoVenditaAlternativo;
						CalcoloPrezzi = CalcoloPrezzoCLiente(CalcoloPrezzi, dgm);
						CalcoloPrezzi.Listino = listino.Id;
					}
				}
			}

			// Article fallback. The catalogue sale price is copied when it is set. The label
			// becomes "Articolo" only when no discount was found, so a discount label from the
			// list is kept.
			if (CalcoloPrezzi.Prezzo == 0)
			{
				if (articolo.PrezzoVendita != null)
				{
					CalcoloPrezzi.Prezzo = articolo.PrezzoVendita.Value;
					CalcoloPrezzi.swPrezzoIvato = articolo.swPrezziIvati;
				}

				if (CalcoloPrezzi.Sconto01 == null) CalcoloPrezzi.TipoCalcolo = "Articolo";

				// The catalogue price is in the article's base unit, and CtrUm converts it to the
				// requested unit.
				CtrUm(dgm);
			}

			// Runs even when a price is already set. A matching promotion replaces the label and
			// the discounts.
			CalcoloPomozioni(listino, dgm);
			// Last resort: the most recent customer document line for this customer and article,
			// with bridator own discounts, by DataDocumento.
			if (CalcoloPrezzi.Prezzo == 0 && dgm.swUltimoPrezzoVendita == true)
				using (LibreriaDBContext db = new LibreriaDBContext())
				{
					string cmd = string.Format("select top 1 movimentimagazzinoarticoli.PrezzoUnitarioImputato, ");
					cmd += "movimentimagazzinoarticoli.Sconto01, movimentimagazzinoarticoli.Sconto02, movimentimagazzinoarticoli.Sconto03, movimentimagazzinoarticoli.ScontoImporto ";
					cmd += "from movimentimagazzinoarticoli ";
					cmd += "inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
					cmd += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzino.IdDocumentiMagazzino ";
					cmd += "where IdClifor = @idclifor and IdArticolo = @idarticolo and documentimagazzino.TipoRichiesta = 'C' ";
					cmd += "order by DataDocumento desc ";
					using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
					{
						command.CommandText = cmd;
						command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", PrezziCalcolo.IdArticolo, System.Data.DbType.Int32));
						command.Parameters.Add(Varie.ImpostaParametro("@idclifor", PrezziCalcolo.IdCliente, System.Data.DbType.Int32));
						db.Database.OpenConnection();
						using (DbDataReader sqlDataReader = command.ExecuteReader())
						{
							if (sqlDataReader.HasRows)
							{
								sqlDataReader.Read();
								if (!(sqlDataReader["PrezzoUnitarioImputato"] == DBNull.Value))
									CalcoloPrezzi.Prezzo = (decimal)sqlDataReader["PrezzoUnitarioImputato"];
								if (!(sqlDataReader["Sconto01"] == DBNull.Value))
									CalcoloPrezzi.Sconto01 = (decimal)sqlDataReader["Sconto01"];
								if (!(sqlDataReader["Sconto02"] == DBNull.Value))
									CalcoloPrezzi.Sconto02 = (decimal)sqlDataReader["Sconto02"];
								if (!(sqlDataReader["Sconto03"] == DBNull.Value))
									CalcoloPrezzi.Sconto03 = (decimal)sqlDataReader["Sconto03"];
								if (!(sqlDataReader["ScontoImporto"] == DBNull.Value))
									CalcoloPrezzi.ScontoImporto = (decimal)sqlDataReader["ScontoImporto"];
								// The label becomes UPV whenever a row exists, even when its price
								// column is null and Prezzo stays zero.
								CalcoloPrezzi.TipoCalcolo = "UPV";
							}

							sqlDataReader.Close();
						}
					}
				}

			return CalcoloPrezzi;
		}

		/// <summary>
		/// Loads a sales list's header into a new Listinovendita. Returns null when the id is null
		/// or zero or no list has that id. Only the fields projected below are read from the
		/// database.
		/// </summary>
		private static Listinovendita LeggiListinoCliente(int? IdListino)
		{
			Listinovendita listino = null;
			if (IdListino.IsNullOrZero()) return listino;
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				var z = db.listinovendita.Where(Tlistino => Tlistino.Id == IdListino).Select(Tlistino => new
				{
					Id = Tlistino.Id,
					IdAzienda = Tlistino.IdAzienda,
					Codice = Tlistino.Codice,
					Descrizione = Tlistino.Descrizione,
					IdListinoBase = Tlistino.IdListinoBase,
					IdListinoAlternativo = Tlistino.IdListinoAlternativo,
					IdListinoVenditaAlternativo = Tlistino.IdListinoVenditaAlternativo,
					swCumuloPrezziSconto = Tlistino.swCumuloPrezziSconto,
					swInversionePrezzoAcquisto = Tlistino.swInversionePrezzoAcquisto,
				}).ToList();
				foreach (var t in z)
				{
					listino = new Listinovendita();
					GestioneDB.CopiaProprieta(t, listino);
					break;
				}
			}

			return listino;
		}

		/// <summary>
		/// Converts the current Prezzo from the article's base unit to the requested unit. It acts
		/// only when a unit row was found, the article has a base unit, the requested unit differs
		/// from it, and the unit's CoefficienteScarico is non-zero. With a Capacita that is set and
		/// not 1, the price is divided by Capacita and by the coefficient; otherwise it is
		/// multiplied by the coefficient. Example: price 12 with coefficient 6 becomes 72, but with
		/// Capacita 2 it becomes 12 / 2 / 6 = 1.
		/// </summary>
		private static void CtrUm(Dgmagazzino dgm)
		{
			// A Capacita equal to this value is treated like no Capacita and falls to the
			// multiplying branch.
			int mumscarico = 1;
			if (um != null)
				if (!articolo.IdUnitaMisura.IsNullOrZero() && CalcoloPrezzi.IdUnitaMisura != articolo.IdUnitaMisura &&
				    !um.CoefficienteScarico.IsNullOrZero())
					if (!articolo.Capacita.IsNullOrZero() && articolo.Capacita != mumscarico)
						CalcoloPrezzi.Prezzo = FunzioniNumeriche.Arrotonda(
							FunzioniNumeriche.ToDecimal(CalcoloPrezzi.Prezzo / articolo.Capacita /
							                            um.CoefficienteScarico), (int)dgm.CifreDecimaliPrezzo);
					else
						CalcoloPrezzi.Prezzo = FunzioniNumeriche.Arrotonda(
							FunzioniNumeriche.ToDecimal(CalcoloPrezzi.Prezzo * um.CoefficienteScarico),
							(int)dgm.CifreDecimaliPrezzo);
		}

		/// <summary>
		/// Looks up the article's net price in net list idpn for the document date and quantity.
		/// The first pass filters on the requested unit; if it yields no price, a second pass
		/// accepts any unit. A match sets Prezzo, swPrezzoIvato and IdCalcoloListino, and a label
		/// of "F" + sales list code + " - L" + net list code + tier threshold, where a tier without
		/// a threshold appends 0.
		/// </summary>
		private static void CercaPrezzoListino(int idpn, Listinovendita listino)
		{
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				string cmd = "select top 1 prezzinetti.CodiceListino, prezzinetti.swPrezziIvati, prezzinettiscaglioni.Id, prezzinettiscaglioni.PrezzoScaglione, prezzinettiscaglioni.QuantitaScaglione ";
				cmd += "from prezzinettiscaglioni ";
				cmd += "inner join prezzinettiarticoli on prezzinettiarticoli.Id = prezzinettiscaglioni.IdPrezziNettiArticoli ";
				cmd += "inner join prezzinettiperiodi on prezzinettiperiodi.Id = prezzinettiarticoli.IdPrezziNettiPeriodo ";
				cmd += "inner join prezzinetti on prezzinetti.Id = prezzinettiperiodi.IdPrezziNetti ";
				cmd += "where prezzinetti.Id = @idpn ";
				cmd += "\t  and @datadoc >= prezzinettiperiodi.DataInizioValidita and @datadoc <= prezzinettiperiodi.DataFineValidita ";
				cmd += "      and  prezzinettiarticoli.IdArticolo = @idarticolo and prezzinettiarticoli.IdUnitaMisura = @idum";
				// A tier applies when bridator threshold is null or not above the ordered quantity. The
				// descending sort picks the highest threshold reached. In SQL Server nulls sort
				// last in descending order, so the no-threshold tier is the fallback.
				cmd += "      and (prezzinettiscaglioni.QuantitaScaglione is null or prezzinettiscaglioni.QuantitaScaglione <= @qta) ";
				cmd += "order by prezzinettiscaglioni.QuantitaScaglione desc ";
				using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = cmd;
					command.Parameters.Add(Varie.ImpostaParametro("@idpn", idpn, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@qta", CalcoloPrezzi.Quantita, System.Data.DbType.Decimal));
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", CalcoloPrezzi.IdArticolo, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@datadoc", CalcoloPrezzi.DataDocumento, System.Data.DbType.DateTime));
					command.Parameters.Add(Varie.ImpostaParametro("@idum", CalcoloPrezzi.IdUnitaMisura, System.Data.DbType.Int32));
					db.Database.OpenConnection();
					using (DbDataReader sqlDataReader = command.ExecuteReader())
					{
						if (sqlDataReader.HasRows)
						{
							sqlDataReader.Read();
							decimal prezzoscaglione = 0;
							string codicelistino = string.Empty;
							decimal qtascaglione = 0;
							int idcalclistino = 0;
							bool? swPrezziIvati = null;
							if (sqlDataReader["PrezzoScaglione"] != DBNull.Value)
								prezzoscaglione = (decimal)sqlDataReader["PrezzoScaglione"];
							if (sqlDataReader["CodiceListino"] != DBNull.Value)
								codicelistino = (string)sqlDataReader["CodiceListino"];
							if (sqlDataReader["QuantitaScaglione"] != DBNull.Value)
								qtascaglione = (decimal)sqlDataReader["QuantitaScaglione"];
							idcalclistino = (int)sqlDataReader["ID"];
							if (sqlDataReader["swPrezziIvati"] != DBNull.Value)
								swPrezziIvati = (bool?)sqlDataReader["swPrezziIvati"];
							CalcoloPrezzi.Prezzo = prezzoscaglione;
							CalcoloPrezzi.TipoCalcolo = "F" + listino.Codice.Trim() + " - L" + codicelistino.Trim() + qtascaglione;
							CalcoloPrezzi.IdCalcoloListino = idcalclistino;
							CalcoloPrezzi.swPrezzoIvato = swPrezziIvati;
						}

						sqlDataReader.Close();
					}
				}
			}

			// The unit-free pass runs when the first pass found no row, or found a tier whose
			// price is null and so left Prezzo at zero.
			if (CalcoloPrezzi.Prezzo != 0) return;
			//lettura prezzi netti senza unita di misura
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				string cmd = "select top 1 prezzinetti.CodiceListino, prezzinetti.swPrezziIvati, prezzinettiscaglioni.Id, prezzinettiscaglioni.PrezzoScaglione, prezzinettiscaglioni.QuantitaScaglione ";
				cmd += "from prezzinettiscaglioni ";
				cmd += "inner join prezzinettiarticoli on prezzinettiarticoli.Id = prezzinettiscaglioni.IdPrezziNettiArticoli ";
				cmd += "inner join prezzinettiperiodi on prezzinettiperiodi.Id = prezzinettiarticoli.IdPrezziNettiPeriodo ";
				cmd += "inner join prezzinetti on prezzinetti.Id = prezzinettiperiodi.IdPrezziNetti ";
				cmd += "where prezzinetti.Id = @idpn ";
				cmd += "\t  and @datadoc >= prezzinettiperiodi.DataInizioValidita and @datadoc <= prezzinettiperiodi.DataFineValidita ";
				// Same query without the unit filter, so a tier for any unit of the article can
				// match.
				cmd += "      and  prezzinettiarticoli.IdArticolo = @idarticolo ";
				cmd += "      and (prezzinettiscaglioni.QuantitaScaglione is null or prezzinettiscaglioni.QuantitaScaglione <= @qta) ";
				cmd += "order by prezzinettiscaglioni.QuantitaScaglione desc ";
				using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = cmd;
					command.Parameters.Add(Varie.ImpostaParametro("@idpn", idpn, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@qta", CalcoloPrezzi.Quantita, System.Data.DbType.Decimal));
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", CalcoloPrezzi.IdArticolo,
						System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@datadoc", CalcoloPrezzi.DataDocumento,
						System.Data.DbType.DateTime));
					db.Database.OpenConnection();
					using (DbDataReader sqlDataReader = command.ExecuteReader())
					{
						if (sqlDataReader.HasRows)
						{
							sqlDataReader.Read();
							decimal prezzoscaglione = 0;
							string codicelistino = string.Empty;
							decimal qtascaglione = 0;
							int idcalclistino = 0;
							bool? swPrezziIvati = null;
							if (sqlDataReader["PrezzoScaglione"] != DBNull.Value)
								prezzoscaglione = (decimal)sqlDataReader["PrezzoScaglione"];
							if (sqlDataReader["CodiceListino"] != DBNull.Value)
								codicelistino = (string)sqlDataReader["CodiceListino"];
							if (sqlDataReader["QuantitaScaglione"] != DBNull.Value)
								qtascaglione = (decimal)sqlDataReader["QuantitaScaglione"];
							idcalclistino = (int)sqlDataReader["ID"];
							if (sqlDataReader["swPrezziIvati"] != DBNull.Value)
								swPrezziIvati = (bool?)sqlDataReader["swPrezziIvati"];
							CalcoloPrezzi.Prezzo = prezzoscaglione;
							CalcoloPrezzi.TipoCalcolo = "F" + listino.Codice.Trim() + " - L" + codicelistino.Trim() + qtascaglione;
							CalcoloPrezzi.IdCalcoloListino = idcalclistino;
							CalcoloPrezzi.swPrezzoIvato = swPrezziIvati;
						}

						sqlDataReader.Close();
					}
				}
			}
		}

		/// <summary>
		/// Searches the list's discount table from the most specific key to the least: category,
		/// producer and unit together; then category and producer; category and unit; category
		/// alone; producer and unit; producer alone; unit alone; and finally the rule with none of
		/// them. The first call always runs. Each later call needs Sconto01 still null and either
		/// no price yet or the cumulative flag on the list. R and A rules clear the discounts after
		/// setting Prezzo, so after one of them the search only continues through that flag.
		/// </summary>
		private static void CercaPrezzoSconti(Listinovendita listino, Dgmagazzino dgm)
		{
			CercaSconto("C", listino, dgm, CalcoloPrezzi.IdCategoria, CalcoloPrezzi.IdProduttore,
				CalcoloPrezzi.IdUnitaMisura); //tutto
			if (CalcoloPrezzi.Sconto01 == null)
				if (CalcoloPrezzi.Prezzo == 0 ||
				    (CalcoloPrezzi.Prezzo != 0 && listino.swCumuloPrezziSconto == true))
					CercaSconto("C", listino, dgm, CalcoloPrezzi.IdCategoria, CalcoloPrezzi.IdProduttore,
						null); //cat,prod
			if (CalcoloPrezzi.Sconto01 == null)
				if (CalcoloPrezzi.Prezzo == 0 ||
				    (CalcoloPrezzi.Prezzo != 0 && listino.swCumuloPrezziSconto == true))
					CercaSconto("C", listino, dgm, CalcoloPrezzi.IdCategoria, null,
						CalcoloPrezzi.IdUnitaMisura); //cat,um
			if (CalcoloPrezzi.Sconto01 == null)
				if (CalcoloPrezzi.Prezzo == 0 ||
				    (CalcoloPrezzi.Prezzo != 0 && listino.swCumuloPrezziSconto == true))
					CercaSconto("C", listino, dgm, CalcoloPrezzi.IdCategoria, null, null); //cat
			if (CalcoloPrezzi.Sconto01 == null)
				if (CalcoloPrezzi.Prezzo == 0 ||
				    (CalcoloPrezzi.Prezzo != 0 && listino.swCumuloPrezziSconto == true))
					CercaSconto("C", listino, dgm, null, CalcoloPrezzi.IdProduttore,
						CalcoloPrezzi.IdUnitaMisura); //prod,um
			if (CalcoloPrezzi.Sconto01 == null)
				if (CalcoloPrezzi.Prezzo == 0 ||
				    (CalcoloPrezzi.Prezzo != 0 && listino.swCumuloPrezziSconto == true))
					CercaSconto("C", listino, dgm, null, CalcoloPrezzi.IdProduttore, null); //prod
			if (CalcoloPrezzi.Sconto01 == null)
				if (CalcoloPrezzi.Prezzo == 0 ||
				    (CalcoloPrezzi.Prezzo != 0 && listino.swCumuloPrezziSconto == true))
					CercaSconto("C", listino, dgm, null, null,
						CalcoloPrezzi.IdUnitaMisura); //um
			if (CalcoloPrezzi.Sconto01 == null)
				if (CalcoloPrezzi.Prezzo == 0 ||
				    (CalcoloPrezzi.Prezzo != 0 && listino.swCumuloPrezziSconto == true))
					CercaSconto("C", listino, dgm, null, null, null);
		}

		/// <summary>
		/// Reads the best quantity tier of the current list for one key combination and applies it.
		/// A null or zero key is matched against rules where that key is null, so each call hits
		/// exactly one pattern. When the tier has a non-zero Sconto01, the three discounts are
		/// copied and the label records the key parts. For rule types R and A those discounts are
		/// then turned into a price built on a cost base.
		/// </summary>
		private static void CercaSconto(string clifor, Listinovendita listino, Dgmagazzino dgm, int? idcategoria, int? idproduttore, int? idunitamisura)
		{
			// Percentage divisor used by every markup formula below.
			int mnumeroscaglioni = 100;
			string TipoSconto = string.Empty;
			decimal? QtaScaglione = null;
			decimal? sc01 = null;
			decimal? sc02 = null;
			decimal? sc03 = null;
			string cmd = " ";
			bool letto = false;
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				cmd += "select top 1 scontimagazzino.TipoSconto, scontimagazzinosconti.QuantitaScaglione, scontimagazzinosconti.Sconto01,scontimagazzinosconti.Sconto02, scontimagazzinosconti.Sconto03 ";
				cmd += "from scontimagazzinosconti ";
				cmd += "inner join scontimagazzino on scontimagazzino.Id = scontimagazzinosconti.IdScontiMagazzino ";
				cmd += "where scontimagazzino.IdListinoVendita = @idpn ";
				cmd += "      and (scontimagazzinosconti.QuantitaScaglione is null or scontimagazzinosconti.QuantitaScaglione <= @qta) ";
				if (!idcategoria.IsNullOrZero()) cmd += "      and (scontimagazzino.IdCategoriaSconto = @idcategoria) ";
				else cmd += "      and (scontimagazzino.IdCategoriaSconto is null) ";
				if (!idproduttore.IsNullOrZero()) cmd += "      and (scontimagazzino.IdProduttore = @idproduttore) ";
				else cmd += "      and (scontimagazzino.IdProduttore is null) ";
				if (!idunitamisura.IsNullOrZero()) cmd += "      and (scontimagazzino.IdUnitaMisura = @idunitamisura) ";
				else cmd += "      and (scontimagazzino.IdUnitaMisura is null) ";
				cmd += "order by scontimagazzinosconti.QuantitaScaglione desc ";
				using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = cmd;
					// The list comes from CalcoloPrezzi.Listino. The listino argument is only used
					// for its code and its two flags.
					command.Parameters.Add(Varie.ImpostaParametro("@idpn", CalcoloPrezzi.Listino, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@qta", CalcoloPrezzi.Quantita, System.Data.DbType.Decimal));
					// Parameters are added only for the keys whose clause was written into the
					// command text above.
					if (!idcategoria.IsNullOrZero())
						command.Parameters.Add(Varie.ImpostaParametro("@idcategoria", idcategoria, System.Data.DbType.Int32));
					if (!idproduttore.IsNullOrZero())
						command.Parameters.Add(Varie.ImpostaParametro("@idproduttore", idproduttore, System.Data.DbType.Int32));
					if (!idunitamisura.IsNullOrZero())
						command.Parameters.Add(Varie.ImpostaParametro("@idunitamisura", idunitamisura, System.Data.DbType.Int32));
					db.Database.OpenConnection();
					using (DbDataReader sqlDataReader = command.ExecuteReader())
					{
						if (sqlDataReader.HasRows)
						{
							sqlDataReader.Read();
							if (!(sqlDataReader["TipoSconto"] == DBNull.Value))
								TipoSconto = (string)sqlDataReader["TipoSconto"];
							if (!(sqlDataReader["QuantitaScaglione"] == DBNull.Value))
								QtaScaglione = (decimal?)sqlDataReader["QuantitaScaglione"];
							if (!(sqlDataReader["Sconto01"] == DBNull.Value))
								sc01 = (decimal?)sqlDataReader["Sconto01"];
							if (!(sqlDataReader["Sconto02"] == DBNull.Value))
								sc02 = (decimal?)sqlDataReader["Sconto02"];
							if (!(sqlDataReader["Sconto03"] == DBNull.Value))
								sc03 = (decimal?)sqlDataReader["Sconto03"];
							// letto marks that a tier exists even when all its discounts are null,
							// so the rule type still decides the cost-based price.
							letto = true;
						}

						sqlDataReader.Close();
					}
				}
			}

			if (letto)
			{
				using (LibreriaDBContext db = new LibreriaDBContext())
				{
					using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
					{
						decimal costobase = 0;
						int i;
						if (!sc01.IsNullOrZero())
						{
							CalcoloPrezzi.Sconto01 = sc01;
							CalcoloPrezzi.Sconto02 = sc02;
							CalcoloPrezzi.Sconto03 = sc03;
							// For customers the label is reset to "F" + list code + " - S" and
							// then " - S" is appended again, for example "FA - S - S - P…".
							// Supplier calls only append to the label they already have.
							if (clifor == "C") CalcoloPrezzi.TipoCalcolo = "F" + listino.Codice.Trim() + " - S";
							CalcoloPrezzi.TipoCalcolo += " - S";
							if (!idproduttore.IsNullOrZero())
								CalcoloPrezzi.TipoCalcolo += " - P" + articolo.Produttore;
							if (!idcategoria.IsNullOrZero())
								CalcoloPrezzi.TipoCalcolo +=
									" - C" + db.categoriasconto.FirstOrDefault(x => x.Id == idcategoria).Codice;
							if (!idunitamisura.IsNullOrZero())
							{
								i = (int)idunitamisura;
								CalcoloPrezzi.TipoCalcolo += " - U" + ArchiviProvider.GetCodiceUM(i);
							}

							if (!QtaScaglione.IsNullOrZero()) CalcoloPrezzi.TipoCalcolo += " - sc" + QtaScaglione;
						}

						// Cost base for R and A rules. With swInversionePrezzoAcquisto, the
						// request's last cost is preferred and the article purchase price is the
						// fallback; without it the order is reversed. The base stays 0 when both
						// are missing.
						costobase = 0;
						if (listino != null && listino.swInversionePrezzoAcquisto == true)
						{
							if (CalcoloPrezzi.CostoUltimo != null) costobase = CalcoloPrezzi.CostoUltimo.Value;
							if (costobase == 0 && articolo.PrezzoAcquisto != null)
								costobase = articolo.PrezzoAcquisto.Value;
						}
						else
						{
							if (articolo.PrezzoAcquisto != null) costobase = articolo.PrezzoAcquisto.Value;
							if (costobase == 0 && CalcoloPrezzi.CostoUltimo != null)
								costobase = CalcoloPrezzi.CostoUltimo.Value;
						}

						// Lowercase r and a apply the rule to CostoAlto when the request carries
						// one: the base is replaced and the type is uppercased so the switch
						// handles it. Without a CostoAlto, a lowercase type matches no case and
						// the discounts stay as plain discounts.
						if ((TipoSconto == "r" || TipoSconto == "a") && !CalcoloPrezzi.CostoAlto.IsNullOrZero())
						{
							costobase = CalcoloPrezzi.CostoAlto.Value;
							TipoSconto = TipoSconto.ToUpper();
						}
						
						switch (TipoSconto)
						{
							case "R":
								// An R rule with Sconto01 above 100 is read as a plain markup on
								// cost. For example, 150 on a cost of 10 adds 15, giving 25.
								if (CalcoloPrezzi.Sconto01 > mnumeroscaglioni)
								{
									costobase = costobase + FunzioniNumeriche.Arrotonda(
										FunzioniNumeriche.ToDecimal(costobase * CalcoloPrezzi.Sconto01 / mnumeroscaglioni),
										FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
								}
								else
								{
									// Otherwise each discount is a margin on the selling price,
									// converted to a markup on cost and applied in turn to the
									// growing base. Example: cost 10 with Sconto01 20 gives 10000
									// / 80 - 100 = 25 percent, so 12.5. A Sconto02 of 20 then
									// makes it 15.625 before rounding.
									if (CalcoloPrezzi.Sconto01 != null)
									{
										decimal valorecostobase = 10000 / (100 - CalcoloPrezzi.Sconto01.Value) - 100;
										costobase = costobase + FunzioniNumeriche.Arrotonda(
											FunzioniNumeriche.ToDecimal(costobase * valorecostobase / 100),
											FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
									}

									if (CalcoloPrezzi.Sconto02 != null)
									{
										decimal valorecostobase = 10000 / (100 - CalcoloPrezzi.Sconto02.Value) - 100;
										costobase = costobase + FunzioniNumeriche.Arrotonda(
											FunzioniNumeriche.ToDecimal(costobase * valorecostobase / 100),
											FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
									}

									if (CalcoloPrezzi.Sconto03 != null)
									{
										decimal valorecostobase = 10000 / (100 - CalcoloPrezzi.Sconto03.Value) - 100;
										costobase = costobase + FunzioniNumeriche.Arrotonda(
											FunzioniNumeriche.ToDecimal(costobase * valorecostobase / 100),
											FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
									}
								}

								break;
							// An A rule chains plain percentage markups. Cost 10 with 10 then 5
							// gives 11, then 11 + 0.55 = 11.55, each step rounded to the price
							// decimals.
							case "A":
								if (CalcoloPrezzi.Sconto01 != null)
									costobase = costobase + FunzioniNumeriche.Arrotonda(
										FunzioniNumeriche.ToDecimal(costobase * CalcoloPrezzi.Sconto01 / mnumeroscaglioni),
										FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
								if (CalcoloPrezzi.Sconto02 != null)
									costobase = costobase + FunzioniNumeriche.Arrotonda(
										FunzioniNumeriche.ToDecimal(costobase * CalcoloPrezzi.Sconto02 / mnumeroscaglioni),
										FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
								if (CalcoloPrezzi.Sconto03 != null)
									costobase = costobase + FunzioniNumeriche.Arrotonda(
										FunzioniNumeriche.ToDecimal(costobase * CalcoloPrezzi.Sconto03 / mnumeroscaglioni),
										FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
								break;
						}

						// A price already found is kept only when the list cumulates prices and
						// discounts; otherwise the built cost replaces it. The discounts are then
						// cleared, so the built price stands as a net price.
						if (TipoSconto == "R" || TipoSconto == "A")
						{
							if (CalcoloPrezzi.Prezzo == 0 || listino.swCumuloPrezziSconto != true)
								CalcoloPrezzi.Prezzo = costobase;
							CalcoloPrezzi.Sconto01 = null;
							CalcoloPrezzi.Sconto02 = null;
							CalcoloPrezzi.Sconto03 = null;
							CalcoloPrezzi.ScontoImporto = null;
						}
					}
				}
			}
		}

		/// <summary>
		/// Supplier form of the discount step. The caller has already chosen the rule, and only its
		/// best quantity tier is read here, with the same null-or-not-above-quantity rule and
		/// highest threshold first. The label, cost base and R/A handling follow the customer
		/// overload, but lowercase types and CostoAlto are not handled.
		/// </summary>
		private static void CercaSconto(string clifor, Libreria.Model.scontimagazzino scontimagazzino,
			Listinovendita listino, Dgmagazzino dgm)
		{
			int mnumeroscaglioni = 100;
			Libreria.Model.scontimagazzinosconti sconti;
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				sconti = (from dati in db.scontimagazzinosconti
					where dati.IdScontiMagazzino == scontimagazzino.Id &&
					      (dati.QuantitaScaglione == null ||
					       dati.QuantitaScaglione <= Prezzi.CalcoloPrezzi.Quantita)
					orderby dati.QuantitaScaglione descending
					select dati).FirstOrDefault();
				// Discounts and label change only when the tier has a Sconto01. The cost-based
				// price below is still computed from whatever discounts the request holds at this
				// point.
				if (sconti != null && sconti.Sconto01 != null)
				{
					CalcoloPrezzi.Sconto01 = sconti.Sconto01;
					CalcoloPrezzi.Sconto02 = sconti.Sconto02;
					CalcoloPrezzi.Sconto03 = sconti.Sconto03;
					if (clifor == "C") CalcoloPrezzi.TipoCalcolo = "F" + listino.Codice.Trim() + " - S";
					CalcoloPrezzi.TipoCalcolo += " - S";
					if (scontimagazzino.IdProduttore != null)
						CalcoloPrezzi.TipoCalcolo += " - P" + articolo.Produttore;
					if (scontimagazzino.IdCategoriaSconto != null)
						CalcoloPrezzi.TipoCalcolo +=
							" - C" + db.categoriasconto.FirstOrDefault(x => x.Id == scontimagazzino.IdCategoriaSconto)
								.Codice;
					if (scontimagazzino.IdUnitaMisura != null)
					{
						int i = scontimagazzino.IdUnitaMisura.Value;
						CalcoloPrezzi.TipoCalcolo += " - U" + ArchiviProvider.GetCodiceUM(i);
					}

					if (sconti.QuantitaScaglione != null && sconti.QuantitaScaglione != 0)
						CalcoloPrezzi.TipoCalcolo += " - sc" + sconti.QuantitaScaglione;
				}

				decimal costobase = 0;
				if (listino != null && listino.swInversionePrezzoAcquisto == true)
				{
					if (CalcoloPrezzi.CostoUltimo != null) costobase = CalcoloPrezzi.CostoUltimo.Value;
					if (costobase == 0 && articolo.PrezzoAcquisto != null)
						costobase = articolo.PrezzoAcquisto.Value;
				}
				else
				{
					if (articolo.PrezzoAcquisto != null) costobase = articolo.PrezzoAcquisto.Value;
					if (costobase == 0 && CalcoloPrezzi.CostoUltimo != null)
						costobase = CalcoloPrezzi.CostoUltimo.Value;
				}

				switch (scontimagazzino.TipoSconto)
				{
					case "R":
						if (CalcoloPrezzi.Sconto01 > mnumeroscaglioni)
						{
							costobase = costobase + FunzioniNumeriche.Arrotonda(
								FunzioniNumeriche.ToDecimal(costobase * CalcoloPrezzi.Sconto01 / mnumeroscaglioni),
								FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
						}
						else
						{
							if (CalcoloPrezzi.Sconto01 != null)
							{
								decimal valorecostobase = 10000 / (100 - CalcoloPrezzi.Sconto01.Value) - 100;
								costobase = costobase + FunzioniNumeriche.Arrotonda(
									FunzioniNumeriche.ToDecimal(costobase * valorecostobase / 100),
									FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
							}

							if (CalcoloPrezzi.Sconto02 != null)
							{
								decimal valorecostobase = 10000 / (100 - CalcoloPrezzi.Sconto02.Value) - 100;
								costobase = costobase + FunzioniNumeriche.Arrotonda(
									FunzioniNumeriche.ToDecimal(costobase * valorecostobase / 100),
									FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
							}

							if (CalcoloPrezzi.Sconto03 != null)
							{
								decimal valorecostobase = 10000 / (100 - CalcoloPrezzi.Sconto03.Value) - 100;
								costobase = costobase + FunzioniNumeriche.Arrotonda(
									FunzioniNumeriche.ToDecimal(costobase * valorecostobase / 100),
									FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
							}
						}

						break;
					case "A":
						if (CalcoloPrezzi.Sconto01 != null)
							costobase = costobase + FunzioniNumeriche.Arrotonda(
								FunzioniNumeriche.ToDecimal(costobase * CalcoloPrezzi.Sconto01 / mnumeroscaglioni),
								FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
						if (CalcoloPrezzi.Sconto02 != null)
							costobase = costobase + FunzioniNumeriche.Arrotonda(
								FunzioniNumeriche.ToDecimal(costobase * CalcoloPrezzi.Sconto02 / mnumeroscaglioni),
								FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
						if (CalcoloPrezzi.Sconto03 != null)
							costobase = costobase + FunzioniNumeriche.Arrotonda(
								FunzioniNumeriche.ToDecimal(costobase * CalcoloPrezzi.Sconto03 / mnumeroscaglioni),
								FunzioniNumeriche.ToInt(dgm.CifreDecimaliPrezzo));
						break;
				}

				if (scontimagazzino.TipoSconto == "R" || scontimagazzino.TipoSconto == "A")
				{
					if (CalcoloPrezzi.Prezzo == 0 || listino.swCumuloPrezziSconto != true)
						CalcoloPrezzi.Prezzo = costobase;
					CalcoloPrezzi.Sconto01 = null;
					CalcoloPrezzi.Sconto02 = null;
					CalcoloPrezzi.Sconto03 = null;
					CalcoloPrezzi.ScontoImporto = null;
				}
			}
		}

		/// <summary>
		/// Applies the first promotion valid on the document date, with both dates inclusive. The
		/// order is: customer with article, customer with goods group, customer alone; sales list
		/// with article, list with group, list alone; article alone, group alone, and finally a
		/// promotion bound to none of these. Each pattern requires its other keys to be null, so a
		/// rule is found only under its exact pattern.
		/// </summary>
		private static void CalcoloPomozioni(Listinovendita listino, Dgmagazzino dgm)
		{
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				bool letto = false;
				// FirstOrDefault has no ordering here, so when several promotions match one
				// pattern, the row returned is whichever the database yields first.
				promozioniarticoli promo = db.promozioniarticoli.Where(dati =>
					dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
					dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
					dati.IdCliente == CalcoloPrezzi.IdCliente && dati.IdArticolo == CalcoloPrezzi.IdArticolo
					&& dati.IdListinoVendita == null && dati.IdGruppoMerceologico == null).FirstOrDefault();
				if (promo != null)
				{
					CalcoloPrezzoPromozioni(promo, listino, dgm);
					letto = true;
				}

				if (!letto)
				{
					promo = db.promozioniarticoli.Where(dati =>
						dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
						dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
						dati.IdCliente == CalcoloPrezzi.IdCliente && dati.IdArticolo == null
						&& dati.IdListinoVendita == null && dati.IdGruppoMerceologico ==
						articolo.IdGruppoMerce).FirstOrDefault();
					if (promo != null)
					{
						CalcoloPrezzoPromozioni(promo, listino, dgm);
						letto = true;
					}
				}

				if (!letto)
				{
					promo = db.promozioniarticoli.Where(dati =>
						dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
						dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
						dati.IdCliente == CalcoloPrezzi.IdCliente && dati.IdArticolo == null
						&& dati.IdListinoVendita == null && dati.IdGruppoMerceologico == null).FirstOrDefault();
					if (promo != null)
					{
						CalcoloPrezzoPromozioni(promo, listino, dgm);
						letto = true;
					}
				}

				if (!letto)
				{
					promo = db.promozioniarticoli.Where(dati =>
						dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
						dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
						dati.IdCliente == null && dati.IdArticolo == CalcoloPrezzi.IdArticolo
						&& dati.IdListinoVendita == CalcoloPrezzi.Listino && dati.IdGruppoMerceologico == null)
						.FirstOrDefault();
					if (promo != null)
					{
						CalcoloPrezzoPromozioni(promo, listino, dgm);
						letto = true;
					}
				}

				if (!letto)
				{
					promo = db.promozioniarticoli.Where(dati =>
						dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
						dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
						dati.IdCliente == null && dati.IdArticolo == null
						&& dati.IdListinoVendita == CalcoloPrezzi.Listino && dati.IdGruppoMerceologico ==
						articolo.IdGruppoMerce).FirstOrDefault();
					if (promo != null)
					{
						CalcoloPrezzoPromozioni(promo, listino, dgm);
						letto = true;
					}
				}

				if (!letto)
				{
					promo = db.promozioniarticoli.Where(dati =>
						dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
						dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
						dati.IdCliente == null && dati.IdArticolo == null
						&& dati.IdListinoVendita == CalcoloPrezzi.Listino && dati.IdGruppoMerceologico == null)
						.FirstOrDefault();
					if (promo != null)
					{
						CalcoloPrezzoPromozioni(promo, listino, dgm);
						letto = true;
					}
				}

				if (!letto)
				{
					promo = db.promozioniarticoli.Where(dati =>
						dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
						dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
						dati.IdCliente == null && dati.IdArticolo == CalcoloPrezzi.IdArticolo
						&& dati.IdListinoVendita == null && dati.IdGruppoMerceologico == null).FirstOrDefault();
					if (promo != null)
					{
						CalcoloPrezzoPromozioni(promo, listino, dgm);
						letto = true;
					}
				}

				if (!letto)
				{
					promo = db.promozioniarticoli.Where(dati =>
						dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
						dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
						dati.IdCliente == null && dati.IdArticolo == null
						&& dati.IdListinoVendita == null && dati.IdGruppoMerceologico ==
						articolo.IdGruppoMerce).FirstOrDefault();
					if (promo != null)
					{
						CalcoloPrezzoPromozioni(promo, listino, dgm);
						letto = true;
					}
				}

				if (!letto)
				{
					promo = db.promozioniarticoli.Where(dati =>
						dati.promozioni.DataInizioValidita <= CalcoloPrezzi.DataDocumento &&
						dati.promozioni.DataFineValidita >= CalcoloPrezzi.DataDocumento &&
						dati.IdCliente == null && dati.IdArticolo == null
						&& dati.IdListinoVendita == null && dati.IdGruppoMerceologico == null)
						.FirstOrDefault();
					if (promo != null)
					{
						CalcoloPrezzoPromozioni(promo, listino, dgm);
						letto = true;
					}
				}
			}
		}

		/// <summary>
		/// Writes a promotion into the request. The label starts with "P" + promotion code and
		/// appends C, L + list code, A + article code and G + goods group for each key the rule
		/// has, then S when it carries a first discount. The price is replaced only when the
		/// promotion has one, and is then converted to the requested unit by CtrUm.
		/// </summary>
		private static void CalcoloPrezzoPromozioni(promozioniarticoli promozione, Listinovendita listino,
			Dgmagazzino dgm)
		{
			CalcoloPrezzi.TipoCalcolo = "P" + promozione.promozioni.CodicePromozione;
			if (promozione.IdCliente != null) CalcoloPrezzi.TipoCalcolo += " - C";
			if (promozione.IdListinoVendita != null)
				CalcoloPrezzi.TipoCalcolo += " - L" + listino.Codice;
			if (promozione.IdArticolo != null)
				CalcoloPrezzi.TipoCalcolo += " - A" + articolo.Codice;
			if (promozione.IdGruppoMerceologico != null)
				CalcoloPrezzi.TipoCalcolo += " - G" + articolo.GruppoMerceologico;
			if (promozione.PrezzoVendita != null)
			{
				CalcoloPrezzi.Prezzo = promozione.PrezzoVendita.Value;
				CalcoloPrezzi.swPrezzoIvato = promozione.promozioni.swPrezziIvati;
				CtrUm(dgm);
			}

			// All four discounts are copied even when null, so a promotion without discounts
			// clears any discounts found earlier from the list.
			CalcoloPrezzi.Sconto01 = promozione.Sconto01;
			CalcoloPrezzi.Sconto02 = promozione.Sconto02;
			CalcoloPrezzi.Sconto03 = promozione.Sconto03;
			CalcoloPrezzi.ScontoImporto = promozione.ScontoImporto;
			if (CalcoloPrezzi.Sconto01 != null) CalcoloPrezzi.TipoCalcolo += " - S";
			// The promotion quantities are copied only when set, and otherwise keep the request's
			// earlier values. TipoSconto is always copied as it stands.
			if (promozione.QuantitaPromozione != null)
				CalcoloPrezzi.QuantitaPromozione = promozione.QuantitaPromozione.Value;
			if (promozione.QuantitaSconto != null)
				CalcoloPrezzi.QuantitaSconto = promozione.QuantitaSconto.Value;
			CalcoloPrezzi.TipoSconto = promozione.TipoSconto;
		}

		/// <summary>
		/// Resolves a purchase price, with the supplier id carried in IdCliente. The order is: the
		/// supplier's net prices, then its discount rules, then cost sources and the article
		/// purchase price in an order chosen by CostoUltimoPrezzoArticolo, followed by unit
		/// conversion. The result is finally scaled by the article's CoefficienteCarico unless
		/// swPrezzoPezzi is set.
		/// </summary>
		public static CalcoloPrezzi CalcoloPrezzoFornitore(CalcoloPrezzi PrezziCalcolo, Dgmagazzino dgm)
		{
			decimal valorescambio = 1;
			CalcoloPrezzi = PrezziCalcolo;
			articolo = ArchiviProvider.GetArticolo(CalcoloPrezzi.IdArticolo);
			// The empty object is replaced at once. listino is null when the supplier id is zero
			// or the supplier has no net list.
			Listinovendita listino = new Listinovendita();
			listino = LeggiListinoFornitore(CalcoloPrezzi.IdCliente);
			CercaPrezzoFornitore(listino);
			if (CalcoloPrezzi.Prezzo == 0) CercaPrezzoScontiFornitori(listino, dgm);
			if (CalcoloPrezzi.Prezzo == 0)
			{
				// With "CU", the configured cost order comes first and the purchase price is the
				// fallback. With any other value, the purchase price comes first.
				if (dgm.CostoUltimoPrezzoArticolo == "CU")
				{
					CalcoloOrdineCalcoloPrezzo();
					if (CalcoloPrezzi.Prezzo == 0 && !articolo.PrezzoAcquisto.IsNullOrZero())
					{
						CalcoloPrezzi.Prezzo = articolo.PrezzoAcquisto.Value;
						CalcoloPrezzi.TipoCalcolo += " - PA";
						CalcoloPrezzi.swPrezzoIvato = articolo.swPrezziIvati;
					}
				}
				else
				{
					if (!articolo.PrezzoAcquisto.IsNullOrZero())
					{
						CalcoloPrezzi.Prezzo = articolo.PrezzoAcquisto.Value;
						CalcoloPrezzi.TipoCalcolo += " - PA";
						CalcoloPrezzi.swPrezzoIvato = articolo.swPrezziIvati;
					}

					if (CalcoloPrezzi.Prezzo == 0)
						CalcoloOrdineCalcoloPrezzo();
				}

				// CtrUm reads the shared um field, which this method does not reassign.
				CtrUm(dgm);
			}

			// The scaling applies whatever source produced the price. Example: price 2 with
			// CoefficienteCarico 12 becomes 24. A null or zero coefficient, or swPrezzoPezzi,
			// leaves the factor at 1. The rounding uses CifreDecimaliQuantita.
			valorescambio = FunzioniNumeriche.IsNullOrZero(articolo.CoefficienteCarico)
				? valorescambio
				: FunzioniNumeriche.ToDecimal(articolo.CoefficienteCarico);
			if (articolo.swPrezzoPezzi == true) valorescambio = 1;
			CalcoloPrezzi.Prezzo = FunzioniNumeriche.Arrotonda(CalcoloPrezzi.Prezzo * valorescambio,
				(int)dgm.CifreDecimaliQuantita);
			return CalcoloPrezzi;
		}

		/// <summary>
		/// Reads the supplier's first net price list into a Listinovendita and returns null when
		/// the id is zero or there is no list. Codice is set to the supplier id formatted with
		/// "######" (42 becomes "42"), and that is the code the supplier "F" labels show.
		/// </summary>
		private static Listinovendita LeggiListinoFornitore(int IdFornitore)
		{
			Listinovendita listino = null;
			if (FunzioniNumeriche.IsNullOrZero(IdFornitore)) return listino;
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				var z = db.prezzinetti.Where(Tpn => Tpn.IdFornitore == IdFornitore).Select(Tpn => new
				{
					Id = Tpn.Id,
					IdAzienda = Tpn.IdAzienda,
					CodiceListino = Tpn.CodiceListino,
					IdFornitore = Tpn.IdFornitore,
					Descrizione = Tpn.Descrizione,
					swPrezziIvati = Tpn.swPrezziIvati,
				}).ToList();
				foreach (var t in z)
				{
					listino = new Listinovendita();
					GestioneDB.CopiaProprieta(t, listino);
					listino.Codice = FunzioniNumeriche.ToInt(IdFornitore).ToString("######");
					break;
				}
			}

			return listino;
		}

		/// <summary>
		/// Supplier counterpart of CercaPrezzoSconti. It looks for a rule of the current company
		/// and supplier, going from category, producer and unit together down to the rule with none
		/// of them, in the same order as the customer cascade. Each later lookup runs only while
		/// Sconto01 is null, and unlike the customer cascade it never checks the price.
		/// </summary>
		private static void CercaPrezzoScontiFornitori(Listinovendita listino, Dgmagazzino dgm)
		{
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				var sconto = db.scontimagazzino.Where(dati =>
					(dati.IdAzienda == InfoGlobali.IdAziendaCorrente &&
					 dati.IdFornitore == CalcoloPrezzi.IdCliente &&
					 dati.IdCategoriaSconto == CalcoloPrezzi.IdCategoria &&
					 dati.IdProduttore == CalcoloPrezzi.IdProduttore && dati.IdUnitaMisura == CalcoloPrezzi.IdUnitaMisura))
					.FirstOrDefault();
				// The most specific rule must match all three request keys. CercaSconto then picks
				// its tier and may set Sconto01, which stops the lookups below.
				if (sconto != null) CercaSconto("F", sconto, listino, dgm); //tutto
				if (CalcoloPrezzi.Sconto01 == null)
				{
					sconto = db.scontimagazzino.Where(dati =>
						(dati.IdAzienda == InfoGlobali.IdAziendaCorrente &&
						 dati.IdFornitore == CalcoloPrezzi.IdCliente &&
						 dati.IdCategoriaSconto == CalcoloPrezzi.IdCategoria &&
						 dati.IdProduttore == CalcoloPrezzi.IdProduttore && dati.IdUnitaMisura == null)).FirstOrDefault();
					if (sconto != null) CercaSconto("F", sconto, listino, dgm);
				} //cat,prod

				if (CalcoloPrezzi.Sconto01 == null)
				{
					sconto = db.scontimagazzino.Where(dati =>
						(dati.IdAzienda == InfoGlobali.IdAziendaCorrente &&
						 dati.IdFornitore == CalcoloPrezzi.IdCliente &&
						 dati.IdCategoriaSconto == CalcoloPrezzi.IdCategoria && dati.IdProduttore == null &&
						 dati.IdUnitaMisura == CalcoloPrezzi.IdUnitaMisura)).FirstOrDefault();
					if (sconto != null) CercaSconto("F", sconto, listino, dgm);
				} //cat,um

				if (CalcoloPrezzi.Sconto01 == null)
				{
					sconto = db.scontimagazzino.Where(dati =>
						(dati.IdAzienda == InfoGlobali.IdAziendaCorrente &&
						 dati.IdFornitore == CalcoloPrezzi.IdCliente &&
						 dati.IdCategoriaSconto == CalcoloPrezzi.IdCategoria && dati.IdProduttore == null &&
						 dati.IdUnitaMisura == null)).FirstOrDefault();
					if (sconto != null) CercaSconto("F", sconto, listino, dgm);
				} //cat

				if (CalcoloPrezzi.Sconto01 == null)
				{
					sconto = db.scontimagazzino.Where(dati =>
						(dati.IdAzienda == InfoGlobali.IdAziendaCorrente &&
						 dati.IdFornitore == CalcoloPrezzi.IdCliente && dati.IdCategoriaSconto == null &&
						 dati.IdProduttore == CalcoloPrezzi.IdProduttore &&
						 dati.IdUnitaMisura == CalcoloPrezzi.IdUnitaMisura)).FirstOrDefault();
					if (sconto != null) CercaSconto("F", sconto, listino, dgm);
				} //prod,um

				if (CalcoloPrezzi.Sconto01 == null)
				{
					sconto = db.scontimagazzino.Where(dati =>
						(dati.IdAzienda == InfoGlobali.IdAziendaCorrente &&
						 dati.IdFornitore == CalcoloPrezzi.IdCliente && dati.IdCategoriaSconto == null &&
						 dati.IdProduttore == CalcoloPrezzi.IdProduttore && dati.IdUnitaMisura == null)).FirstOrDefault();
					if (sconto != null) CercaSconto("F", sconto, listino, dgm);
				} //prod

				if (CalcoloPrezzi.Sconto01 == null)
				{
					sconto = db.scontimagazzino.Where(dati =>
						(dati.IdAzienda == InfoGlobali.IdAziendaCorrente &&
						 dati.IdFornitore == CalcoloPrezzi.IdCliente && dati.IdCategoriaSconto == null &&
						 dati.IdProduttore == null &&
						 dati.IdUnitaMisura == CalcoloPrezzi.IdUnitaMisura)).FirstOrDefault();
					if (sconto != null) CercaSconto("F", sconto, listino, dgm);
				} //um

				if (CalcoloPrezzi.Sconto01 == null)
				{
					sconto = db.scontimagazzino.Where(dati =>
						(dati.IdAzienda == InfoGlobali.IdAziendaCorrente &&
						 dati.IdFornitore == CalcoloPrezzi.IdCliente && dati.IdCategoriaSconto == null &&
						 dati.IdProduttore == null && dati.IdUnitaMisura == null)).FirstOrDefault();
					if (sconto != null) CercaSconto("F", sconto, listino, dgm);
				}
			}
		}

		/// <summary>
		/// Supplier net price. It takes the highest tier reached by the quantity, with no unit
		/// filter, unlike the customer search. The label is "F" + supplier code + " - L", followed
		/// by the threshold when it is non-zero. A tier with a null price leaves Prezzo unchanged.
		/// </summary>
		private static void CercaPrezzoFornitore(Listinovendita listino)
		{
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				var netti = db.prezzinetti.Where(dati =>
						dati.IdFornitore == CalcoloPrezzi.IdCliente)
					.FirstOrDefault();
				if (netti != null)
				{
					// Only the supplier's first net list and its first period covering the
					// document date are examined; other lists or periods are not searched.
					var itemp = db.prezzinettiperiodi.Where(dati => dati.IdPrezziNetti == netti.Id &&
					                                                CalcoloPrezzi.DataDocumento >= dati.DataInizioValidita &&
					                                                CalcoloPrezzi.DataDocumento <= dati.DataFineValidita)
						.FirstOrDefault();
					if (itemp != null)
					{
						var itempna = db.prezzinettiarticoli.Where(dati =>
								dati.IdPrezziNettiPeriodo == itemp.Id && dati.IdArticolo == CalcoloPrezzi.IdArticolo)
							.FirstOrDefault();
						if (itempna != null)
						{
							var scaglione = db.prezzinettiscaglioni.Where(dati => dati.IdPrezziNettiArticoli == itempna.Id
							                                                      && (dati.QuantitaScaglione == null ||
							                                                          dati.QuantitaScaglione <= CalcoloPrezzi.Quantita))
								.OrderByDescending(dati => dati.QuantitaScaglione).FirstOrDefault();
							if (scaglione != null && scaglione.PrezzoScaglione != null)
							{
								CalcoloPrezzi.Prezzo = scaglione.PrezzoScaglione.Value;
								CalcoloPrezzi.TipoCalcolo =
									"F" + listino.Codice.Trim() + " - L";
								if (!FunzioniNumeriche.IsNullOrZero(scaglione.QuantitaScaglione))
									CalcoloPrezzi.TipoCalcolo += FunzioniNumeriche.ToDecimal(scaglione.QuantitaScaglione)
										.ToString();
								CalcoloPrezzi.IdCalcoloListino = scaglione.Id;
								CalcoloPrezzi.swPrezzoIvato = netti.swPrezziIvati;
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// Each cost helper returns 0 when bridator value is missing or zero, so the caller can move on
		/// to the next source. It sets TipoCalcolo only when it returns a value.
		/// </summary>
		private static decimal CalcoloCostoMedioPonderato()
		{
			if (CalcoloPrezzi.CostoMedioPonderato.HasValue && CalcoloPrezzi.CostoMedioPonderato != 0)
			{
				CalcoloPrezzi.TipoCalcolo = "CMP";
				return CalcoloPrezzi.CostoMedioPonderato.Value;
			}

			return 0;
		}

		/// <summary>
		/// Average cost with two fallbacks: CostoMedio (label CM), then CostoMedioInterno (CMIN),
		/// then CostoMedioIniziale (CMI). It stops at the first non-zero value.
		/// </summary>
		private static decimal CalcoloCostoMedio()
		{
			decimal valore = 0;
			if (!CalcoloPrezzi.CostoMedio.IsNullOrZero()) valore = CalcoloPrezzi.CostoMedio.Value;
			if (valore != 0) CalcoloPrezzi.TipoCalcolo = "CM";
			if (valore == 0)
			{
				if (!CalcoloPrezzi.CostoMedioInterno.IsNullOrZero()) valore = CalcoloPrezzi.CostoMedioInterno.Value;
				if (valore != 0) CalcoloPrezzi.TipoCalcolo = "CMIN";
			}

			if (valore == 0)
			{
				if (!CalcoloPrezzi.CostoMedioIniziale.IsNullOrZero())
					valore = CalcoloPrezzi.CostoMedioIniziale.Value;
				if (valore != 0) CalcoloPrezzi.TipoCalcolo = "CMI";
			}

			return valore;
		}

		private static decimal CalcoloCostoUltimo()
		{
			if (CalcoloPrezzi.CostoUltimo.HasValue && CalcoloPrezzi.CostoUltimo != 0)
			{
				CalcoloPrezzi.TipoCalcolo = "CU";
				return CalcoloPrezzi.CostoUltimo.Value;
			}

			return 0;
		}

		/// <summary>
		/// OrdineCalcoloPrezzo selects the precedence among last cost (CU), average (CM) and
		/// weighted average (CMP). "1" is CU, CM, CMP; "2" is CU, CMP, CM; "3" is CM, CU, CMP; "4"
		/// is CM, CMP, CU; "5" is CMP, CU, CM; "6" is CMP, CM, CU. Any other value leaves the price
		/// unchanged. The helpers overwrite TipoCalcolo and the suffix is then appended, so a match
		/// reads like "CU - CU". A miss overwrites nothing but still appends bridator suffix.
		/// </summary>
		private static void CalcoloOrdineCalcoloPrezzo()
		{
			// Each step runs only while Prezzo is zero, so a non-zero price on entry makes the
			// whole switch do nothing and adds no suffix.
			switch (CalcoloPrezzi.OrdineCalcoloPrezzo)
			{
				case "1":
					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoUltimo();
						CalcoloPrezzi.TipoCalcolo += " - CU";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedio();
						CalcoloPrezzi.TipoCalcolo += " - CM";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedioPonderato();
						CalcoloPrezzi.TipoCalcolo += " - CMP";
					}

					break;
				case "2":
					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoUltimo();
						CalcoloPrezzi.TipoCalcolo += " - CU";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedioPonderato();
						CalcoloPrezzi.TipoCalcolo += " - CMP";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedio();
						CalcoloPrezzi.TipoCalcolo += " - CM";
					}

					break;
				case "3":
					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedio();
						CalcoloPrezzi.TipoCalcolo += " - CM";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoUltimo();
						CalcoloPrezzi.TipoCalcolo += " - CU";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedioPonderato();
						CalcoloPrezzi.TipoCalcolo += " - CMP";
					}

					break;
				case "4":
					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedio();
						CalcoloPrezzi.TipoCalcolo += " - CM";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedioPonderato();
						CalcoloPrezzi.TipoCalcolo += " - CMP";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoUltimo();
						CalcoloPrezzi.TipoCalcolo += " - CU";
					}

					break;
				case "5":
					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedioPonderato();
						CalcoloPrezzi.TipoCalcolo += " - CMP";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoUltimo();
						CalcoloPrezzi.TipoCalcolo += " - CU";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedio();
						CalcoloPrezzi.TipoCalcolo += " - CM";
					}

					break;
				case "6":
					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedioPonderato();
						CalcoloPrezzi.TipoCalcolo += " - CMP";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoMedio();
						CalcoloPrezzi.TipoCalcolo += " - CM";
					}

					if (CalcoloPrezzi.Prezzo == 0)
					{
						CalcoloPrezzi.Prezzo = CalcoloCostoUltimo();
						CalcoloPrezzi.TipoCalcolo += " - CU";
					}

					break;
			}
		}

		/// <summary>
		/// Cost for CalcoloPrezzoDepositi requests. The order is: the configured cost order, then
		/// the average cost chain again, then last cost or purchase price as chosen by
		/// CostoUltimoPrezzoArticolo, converted to the requested unit. The returned price can still
		/// be zero when every source is missing.
		/// </summary>
		public static CalcoloPrezzi CalcoloPrezzoDepositi(CalcoloPrezzi PrezziCalcolo, Dgmagazzino dgm)
		{
			CalcoloPrezzi = PrezziCalcolo;
			articolo = ArchiviProvider.GetArticolo(CalcoloPrezzi.IdArticolo);
			CalcoloOrdineCalcoloPrezzo();
			// CalcoloCostoMedio appends no suffix, so when it matches, the label becomes just its
			// CM, CMIN or CMI code.
			if (CalcoloPrezzi.Prezzo == 0) CalcoloPrezzi.Prezzo = CalcoloCostoMedio();
			if (CalcoloPrezzi.Prezzo == 0)
			{
				decimal valorecosto = 0;
				if (dgm.CostoUltimoPrezzoArticolo == "CU")
				{
					// CalcoloCostoUltimo is called twice. The second call sets the label to CU
					// again before " - CU" is appended, giving "CU - CU".
					if (CalcoloCostoUltimo() != 0)
					{
						valorecosto = CalcoloCostoUltimo();
						CalcoloPrezzi.TipoCalcolo += " - CU";
					}

					// In this branch a purchase price of zero is accepted: valorecosto stays 0,
					// yet " - PA" is appended and the article's swPrezziIvati is copied.
					if (valorecosto == 0 && articolo.PrezzoAcquisto != null)
					{
						valorecosto = articolo.PrezzoAcquisto.Value;
						CalcoloPrezzi.TipoCalcolo += " - PA";
						CalcoloPrezzi.swPrezzoIvato = articolo.swPrezziIvati;
					}
				}
				else
				{
					// In this branch a null or zero purchase price is skipped and the last cost is
					// tried instead.
					if (!articolo.PrezzoAcquisto.IsNullOrZero() && articolo.PrezzoAcquisto != 0)
					{
						valorecosto = articolo.PrezzoAcquisto.Value;
						CalcoloPrezzi.TipoCalcolo += " - PA";
						CalcoloPrezzi.swPrezzoIvato = articolo.swPrezziIvati;
					}

					if (valorecosto == 0)
						if (CalcoloCostoUltimo() != 0)
						{
							valorecosto = CalcoloCostoUltimo();
							CalcoloPrezzi.TipoCalcolo += " - CU";
						}
				}

				CalcoloPrezzi.Prezzo = valorecosto;
				// The fallback cost is converted to the requested unit through the shared um
				// field, which this method does not reassign.
				CtrUm(dgm);
			}

			return CalcoloPrezzi;
		}
	}
}
