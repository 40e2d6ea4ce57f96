/*
 * Computes stock figures per item, depot, year and sezionale: it takes the stored opening row and
 * replays the year's movement rows up to a cut-off date. It also builds a per-customer balance of
 * empty items. Each CalcoloGiacenze variant reads the stock row and then reads movement rows with
 * raw SQL, sorted by date and document number. Each movement goes to AggiornaGiacenze, which
 * changes the running totals in a GiacenzeCalcolo through AggiornaGiacenzeQuantita and
 * AggiornaGiacenzeValore, following the rule characters of the movement's document type. The
 * average cost, last-cost code, margin and negative-value flags are then derived, and the static
 * articologiacenze field must hold the movements' item before AggiornaGiacenze runs. LeggiVuoti is
 * independent and aggregates empty-item movements into EsistenzaVuoti rows.
 */
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;

using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;

using Libreria;
using Libreria.Model;
using Libreria.DataContext;

namespace LibreriaMagazzino
{
	/// <summary>
	/// Every member is static, so every call reads and writes the same articologiacenze field
	/// below, and calculations that overlap share that one item slot.
	/// </summary>
	public static class Giacenze
	{
		/// <summary>
		/// Item whose capacity and unit of measure AggiornaGiacenze uses to convert quantities, and
		/// whose TipoArticolo decides the "S" zeroing. Each calculation assigns it before applying
		/// movements. In the list overload it holds only the four fields read from articoli, so its
		/// other fields are not filled from the database.
		/// </summary>
		public static LibreriaMagazzino.Model.Articoli articologiacenze = new LibreriaMagazzino.Model.Articoli();

		/// <summary>
		/// Computes one GiacenzeCalcolo for every stock row in giacenze that matches an item in
		/// listaarticoli and a depot in listadepositi. Pairs with no stock row for the year produce
		/// nothing. A sezionale of 0 means every sezionale, and each sezionale found gives bridator own
		/// result row.
		/// </summary>
		public static ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo> CalcoloGiacenze(
			ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze> listaarticoli, 
			ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze> listadepositi, 
			int esercizio, short sezionale, DateTime finoalladata, DateTime datadocumento, Model.Dgmagazzino dgm)
		{
			// Lightweight copies of the current company's items, holding only Id, Capacita,
			// IdUnitaMisura and TipoArticolo. Each one becomes articologiacenze for its stock
			// rows, while the price and markup come from listaarticoli instead.
			ObservableCollection<LibreriaMagazzino.Model.Articoli> articoli = new ObservableCollection<Model.Articoli>();
			ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo> giacenzecalcolate = new ObservableCollection<Model.GiacenzeCalcolo>();
			LibreriaMagazzino.Model.GiacenzeCalcolo gc;

			ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> documentimagazzino = new ObservableCollection<Model.Documentimagazzino>();
			// Document types with their rule characters, loaded once and looked up by id for every
			// movement applied. First throws when a movement points to a document id that is not
			// in this list.
			documentimagazzino = DataAccess.ArchiviProvider.GetDocumentiMagazzino();

			// Stock rows as read from the database, used only as a source. The results returned
			// are new objects built from them in the loop below.
			ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo> giacenzeletturadb = new ObservableCollection<Model.GiacenzeCalcolo>();

			ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> movimentimagazzinoarticoli;
			ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> movimentimagazzinoarticoliarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
			ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinofifo> movimentimagazzinofifo = new ObservableCollection<Model.Movimentimagazzinofifo>();
			LibreriaMagazzino.Model.Movimentimagazzinofifo movimentififo;
			
			LibreriaMagazzino.Model.Documentimagazzino documentomagazzino = new LibreriaMagazzino.Model.Documentimagazzino();

			#region Lettura Articoli
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				// Only the current company's items are read. Each stock row's item must later be
				// among them, or the First lookup at articologiacenze throws.
				var sqlquery = from tarticoli in dbLibreriaContext.articoli
							   where tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente
							   select new { tarticoli.Id, tarticoli.Capacita, tarticoli.IdUnitaMisura, tarticoli.TipoArticolo };
				// ToList runs the query and finishes reading before the context is disposed at the
				// end of the using block.
				var res = sqlquery.ToList();
				foreach (var item in res)
				{
					Model.Articoli datiarticolo = new Model.Articoli();
					datiarticolo.Id = item.Id;
					datiarticolo.Capacita = item.Capacita;
					datiarticolo.IdUnitaMisura = item.IdUnitaMisura.ToInt();
					datiarticolo.TipoArticolo = item.TipoArticolo;
					articoli.Add(datiarticolo);
				}
			}
			#endregion

			#region Lettura Giacenze
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				// Joins each stock row to its item-depot link to get the item, depot and reorder
				// levels. A sezionale of 0 removes the sezionale condition, so one item-depot pair
				// can yield several rows, one per sezionale stored.
				var sqlquery = from giacenze in dbLibreriaContext.giacenze
							   join artgia in dbLibreriaContext.articolideposito on giacenze.IdArticoloDeposito equals artgia.Id
							   where giacenze.Esercizio == esercizio && (sezionale == 0 || giacenze.Sezionale == sezionale)
							   select new
							   {
								   giacenze.Id,
								   giacenze.IdArticoloDeposito,
								   artgia.IdArticolo,
								   artgia.IdDeposito,
								   giacenze.Esercizio,
								   giacenze.Sezionale,
								   giacenze.InizialeQuantita,
								   giacenze.InizialeValore,
								   giacenze.CostoUltimoAnnoPrecedente,
								   giacenze.StockQuantita,
								   giacenze.StatoInventario,
								   giacenze.QuantitaAllaData,
								   giacenze.QuantitaInventariata,
								   giacenze.DataInventario,
								   artgia.ScortaMinima,
								   artgia.ScortaMassimaOrdini
							   };
				var res = sqlquery.ToList();
				foreach (var item in res)
				{
					LibreriaMagazzino.Model.GiacenzeCalcolo datigiacenza = new LibreriaMagazzino.Model.GiacenzeCalcolo();
					datigiacenza.Id = item.Id;
					datigiacenza.IdArticoloDeposito = item.IdArticoloDeposito;
					datigiacenza.IdArticolo = item.IdArticolo;
					datigiacenza.IdDeposito = item.IdDeposito.ToInt();
					datigiacenza.Esercizio = item.Esercizio;
					datigiacenza.Sezionale = item.Sezionale;
					// Null and zero both leave the opening quantity untouched, and the cast runs
					// only on a non-null value. The same pattern guards the opening value and both
					// reorder levels below.
					if (!FunzioniNumeriche.IsNullOrZero(item.InizialeQuantita))
						datigiacenza.InizialeQuantita = (decimal)item.InizialeQuantita;
					if (!FunzioniNumeriche.IsNullOrZero(item.InizialeValore))
						datigiacenza.InizialeValore = (decimal)item.InizialeValore;
					datigiacenza.CostoUltimoAnnoPrecedente = item.CostoUltimoAnnoPrecedente;
					datigiacenza.StockQuantita = item.StockQuantita;
					datigiacenza.StatoInventario = item.StatoInventario;
					datigiacenza.QuantitaAllaData = item.QuantitaAllaData;
					datigiacenza.QuantitaInventariata = item.QuantitaInventariata;
					datigiacenza.DataInventario = item.DataInventario;
					if (!FunzioniNumeriche.IsNullOrZero(item.ScortaMinima))
						datigiacenza.ScortaMinima = (decimal)item.ScortaMinima;
					if (!FunzioniNumeriche.IsNullOrZero(item.ScortaMassimaOrdini))
						datigiacenza.ScortaMassimaOrdini = (decimal)item.ScortaMassimaOrdini;
					giacenzeletturadb.Add(datigiacenza);
				}
			}
			#endregion

			#region Lettura Documenti Movimentati x Calcolo Giacenza
			movimentimagazzinoarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
			#region lettura documenti movimentati
			// The movements of the whole company and year are read once here and then split per
			// item, depot and sezionale in the loop below, rather than queried once per pair.
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				// Used per row only to find the document type for the "AF" check. It is a separate
				// copy of the table from documentimagazzino above.
				ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> documenti = DataAccess.ArchiviProvider.GetDocumentiMagazzino();
				string sqlquery = null;
				// The year is matched on the delivery date (DataConsegnaMerce), and only rows with
				// both item and depot set are read. Everything delivered after finoalladata is
				// left out, so the totals describe the stock as at that moment.
				sqlquery += "select movimentimagazzinoarticoli.Id as idmovart, TipoRigo, IdArticolo, IdUnitaMisura, movimentimagazzinoarticoli.IdDeposito as depositomovart, IdMovimentoMagazzino, IdDocumentoMagazzino, ";
				sqlquery += "       movimentimagazzinoarticoli.Sconto01, movimentimagazzinoarticoli.Sconto02, movimentimagazzinoarticoli.Sconto03, movimentimagazzinoarticoli.ScontoImporto, ";
				sqlquery += "       movimentimagazzinoarticoli.Quantita, movimentimagazzinoarticoli.PrezzoUnitario, movimentimagazzinoarticoli.TotaleImponibile, movimentimagazzinoarticoli.IdEvasione, ";
				sqlquery += "       movimentimagazzino.Sezionale, movimentimagazzino.DataConsegnaMerce, movimentimagazzino.NumeroDocumento ";
				sqlquery += "from movimentimagazzinoarticoli ";
				sqlquery += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
				sqlquery += "where movimentimagazzino.IdAzienda = @idaziende and Year(movimentimagazzino.DataConsegnaMerce) = @esercizio ";
				// Comparing @sezionale with 0 inside the SQL makes 0 mean every sezionale, the
				// same rule as the stock query above.
				sqlquery += "      and (@sezionale = 0 or movimentimagazzino.Sezionale = @sezionale) and movimentimagazzino.DataConsegnaMerce <= @finoalladata ";
				sqlquery += "      and movimentimagazzinoarticoli.IdDeposito is not null and movimentimagazzinoarticoli.IdArticolo is not null ";
				using (DbCommand command = dbLibreriaContext.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idaziende", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@finoalladata", finoalladata, System.Data.DbType.DateTime));
					// Opens the context's own connection so the raw command can run on it. The
					// connection is released when the context is disposed.
					dbLibreriaContext.Database.OpenConnection();
					// CommandTimeout is counted in seconds, so the provider lets this query run
					// for up to twenty minutes.
					command.CommandTimeout = 1200;
					using (var result = command.ExecuteReader())
					{
						while (result.Read())
						{
							LibreriaMagazzino.Model.Movimentimagazzinoarticoli movimentimagazzino = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
							movimentimagazzino.Id = (int)result["idmovart"];
							movimentimagazzino.IdDocumentoMagazzino = (int)result["IdDocumentoMagazzino"];
							// First throws when the row's document id is missing from documenti.
							string tipodocumento = documenti.First(x => x.Id == movimentimagazzino.IdDocumentoMagazzino).TipoDocumento;
							bool movok = true;
							// For an "AF" document, PreventiviOrdini.GetArticoloPrevenditiOrdini
							// is called with the row id, once per such row. When it returns true
							// the row is dropped entirely, so it changes neither the totals nor
							// the average cost.
							if (tipodocumento == "AF")
							{
								bool frazionario = PreventiviOrdini.GetArticoloPrevenditiOrdini(movimentimagazzino.Id);
								if (frazionario)
									movok = false;
							}
							if (movok)
							{
								if (result["TipoRigo"] != System.DBNull.Value) movimentimagazzino.TipoRigo = (string)result["TipoRigo"];
								// The SQL already excludes rows with a null item, so this cast
								// meets no DBNull.
								movimentimagazzino.IdArticolo = (int?)result["IdArticolo"];
								if (result["IdUnitaMisura"] != System.DBNull.Value) movimentimagazzino.IdUnitaMisura = (int)result["IdUnitaMisura"];
								if (result["depositomovart"] != System.DBNull.Value) movimentimagazzino.IdDeposito = (int)result["depositomovart"];
								movimentimagazzino.IdMovimentoMagazzino = (int)result["IdMovimentoMagazzino"];
								if (result["Sconto01"] != System.DBNull.Value) movimentimagazzino.Sconto01 = (decimal)result["Sconto01"];
								if (result["Sconto02"] != System.DBNull.Value) movimentimagazzino.Sconto02 = (decimal)result["Sconto02"];
								if (result["Sconto03"] != System.DBNull.Value) movimentimagazzino.Sconto03 = (decimal)result["Sconto03"];
								if (result["ScontoImporto"] != System.DBNull.Value) movimentimagazzino.ScontoImporto = (decimal)result["ScontoImporto"];
								if (result["Quantita"] != System.DBNull.Value) movimentimagazzino.Quantita = (decimal)result["Quantita"];
								if (result["PrezzoUnitario"] != System.DBNull.Value) movimentimagazzino.PrezzoUnitario = (decimal)result["PrezzoUnitario"];
								if (result["TotaleImponibile"] != System.DBNull.Value) movimentimagazzino.TotaleImponibile = (decimal)result["TotaleImponibile"];
								if (result["IdEvasione"] != System.DBNull.Value) movimentimagazzino.IdEvasione = (int)result["IdEvasione"];
								// Unboxing with (byte) only succeeds when the provider returns a
								// byte for Sezionale. The value is later compared with
								// gc.Sezionale to split movements per stock row.
								movimentimagazzino.Sezionale = (byte)result["Sezionale"];
								// DataDocumento holds the delivery date, so the sort below follows
								// delivery order. So do the last-load date and the cost date rule
								// in AggiornaGiacenze.
								movimentimagazzino.DataDocumento = (DateTime)result["DataConsegnaMerce"];
								if (result["NumeroDocumento"] != System.DBNull.Value) movimentimagazzino.NumeroDocumento = (string)result["NumeroDocumento"];
								movimentimagazzinoarticoli.Add(movimentimagazzino);
							}
						}
						// The reader is closed before the command and the context are disposed.
						result.Close();
					}
				}
			}
			#endregion

			// Sorting by date, then by NumeroDocumento as text, fixes the order in which
			// AggiornaGiacenze replays movements. On the same day "10" sorts before "9", because
			// strings compare character by character.
			movimentimagazzinoarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(movimentimagazzinoarticoli.OrderBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
			#endregion

			movimentimagazzinoarticoliarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
			movimentimagazzinofifo = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinofifo>();
			// Every item in listaarticoli is paired with every depot in listadepositi. Each pair
			// yields one result per matching stock row, which with 0 as sezionale means one per
			// sezionale found.
			foreach (var itema in listaarticoli)
			{
				foreach (var itemd in listadepositi)
				{
					// The whole stock list is scanned for each pair, so the work grows with items
					// times depots times stock rows.
					foreach (var giacenzadb in giacenzeletturadb.Where(x => x.IdArticolo == itema.Id && x.IdDeposito == itemd.Id))
					{
						gc = new LibreriaMagazzino.Model.GiacenzeCalcolo();
						gc.Id = giacenzadb.Id;
						gc.IdArticoloDeposito = giacenzadb.IdArticoloDeposito;
						gc.IdArticolo = itema.Id;
						gc.IdDeposito = itemd.Id;
						gc.Esercizio = esercizio;
						// The result keeps the stock row's own sezionale, so with 0 as input each
						// result still shows the real sezionale it was computed for.
						gc.Sezionale = giacenzadb.Sezionale;
						gc.RicaricaMinima = itema.RicaricaMinima;
						// Esistenza starts from the opening quantity, and the movements then move
						// it. With a zero opening quantity both fields keep the value the new
						// object was created with.
						if (giacenzadb.InizialeQuantita != 0)
						{
							gc.InizialeQuantita = giacenzadb.InizialeQuantita;
							gc.Esistenza = giacenzadb.InizialeQuantita;
						}
						if (giacenzadb.CostoUltimoAnnoPrecedente != null) gc.CostoUltimoAnnoPrecedente = giacenzadb.CostoUltimoAnnoPrecedente;
						// Copied as read; movement rows with an opening value rule adjust it
						// further in AggiornaGiacenze.
						gc.InizialeValore = giacenzadb.InizialeValore;
						gc.ScortaMinima = giacenzadb.ScortaMinima;
						gc.ScortaMassimaOrdini = giacenzadb.ScortaMassimaOrdini;
						gc.StockQuantita = giacenzadb.StockQuantita;
						gc.StatoInventario = giacenzadb.StatoInventario;
						gc.QuantitaAllaData = giacenzadb.QuantitaAllaData;
						gc.QuantitaInventariata = giacenzadb.QuantitaInventariata;
						gc.DataInventario = giacenzadb.DataInventario;
						// The list price comes from the caller's item entry, not from the
						// database.
						gc.PrezzoListino = itema.PrezzoVendita;
						// The movements are limited to this pair's item, depot and sezionale, so
						// each sezionale row only adds up bridator own movements.
						movimentimagazzinoarticoliarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(movimentimagazzinoarticoli.Where
							(x => x.IdArticolo == gc.IdArticolo && x.IdDeposito == gc.IdDeposito && x.Sezionale == gc.Sezionale));
						// Must be assigned before the AggiornaGiacenze calls below, which read the
						// item's unit data from it. First throws when the item is not among the
						// company items read at the start.
						articologiacenze = articoli.First(x => x.Id == gc.IdArticolo);
						// A fresh list for each stock row, so the average cost of one sezionale
						// never includes another sezionale's movements.
						movimentimagazzinofifo = new ObservableCollection<Model.Movimentimagazzinofifo>();
						foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli itemm in movimentimagazzinoarticoliarticoli)
						{
							// The document row supplies both the rule characters AggiornaGiacenze
							// applies and the EsistenzaQuantita copied into the cost list.
							documentomagazzino = documentimagazzino.First(x => x.Id == itemm.IdDocumentoMagazzino);
							// Movements arrive in the sorted order set above, and AggiornaGiacenze
							// changes gc in place.
							AggiornaGiacenze(itemm, gc, documentomagazzino, dgm);
							movimentififo = new LibreriaMagazzino.Model.Movimentimagazzinofifo();
							movimentififo.Id = itemm.Id;
							movimentififo.TipoRigo = itemm.TipoRigo;
							movimentififo.DataDocumento = itemm.DataDocumento;
							movimentififo.NumeroDocumento = itemm.NumeroDocumento;
							movimentififo.IdDocumentoMagazzino = itemm.IdDocumentoMagazzino;
							// The existence rule character travels with each cost entry, so
							// Prezzi.CalcoloCMP receives each movement's rule alongside its
							// quantity and amount.
							movimentififo.EsistenzaQuantita = documentomagazzino.EsistenzaQuantita;
							movimentififo.Quantita = itemm.Quantita;
							movimentififo.PrezzoUnitario = itemm.PrezzoUnitario;
							movimentififo.Totale = itemm.TotaleImponibile;
							movimentimagazzinofifo.Add(movimentififo);
						}
						movimentimagazzinofifo = new ObservableCollection<Model.Movimentimagazzinofifo>(movimentimagazzinofifo.OrderBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
						// Called after every movement has been applied, because it receives gc
						// with its final totals as well as the list.
						gc.Cmp = Prezzi.CalcoloCMP(movimentimagazzinofifo, gc, dgm.CifreDecimaliPrezzo);
						// Example: Disponibilita 12 with ScortaMinima 20 gives MargineScorta -8,
						// which sets swMargine below. A zero minimum leaves the margin equal to
						// Disponibilita.
						gc.MargineScorta = gc.Disponibilita;
						if (gc.ScortaMinima != 0) gc.MargineScorta -= gc.ScortaMinima;
						// Called after the totals are final. The markup passed in comes from the
						// caller's item entry.
						gc.CodificaCostoUltimo = VarieMagazzino.CodificaCostoUltimo(dgm, gc, gc.RicaricaMinima, gc.IdArticolo, gc.IdDeposito, datadocumento, dgm);
						// Items of type "S" get zero existence and margin, but only after CMP and
						// the last-cost code have been computed from their movements.
						// Disponibilita is not reset, so swDisponibilita can still come out true
						// for them.
						if (articologiacenze.TipoArticolo == "S")
						{
							gc.Esistenza = 0;
							gc.MargineScorta = 0;
						}
						// The three flags mark a negative margin, existence and availability. Zero
						// counts as not negative.
						if (gc.MargineScorta < 0)
						{
							gc.swMargine = true;
						}
						else
						{
							gc.swMargine = false;
						}
						if (gc.Esistenza < 0)
						{
							gc.swEsistenza = true;
						}
						else
						{
							gc.swEsistenza = false;
						}
						if (gc.Disponibilita < 0)
						{
							gc.swDisponibilita = true;
						}
						else
						{
							gc.swDisponibilita = false;
						}
						// Falls back to last year's cost when no movement set a last cost. For
						// example, CostoUltimo 0 with CostoUltimoAnnoPrecedente 4.50 gives 4.50,
						// while a null or zero previous cost leaves 0.
						if (gc.CostoUltimo == 0 && !FunzioniNumeriche.IsNullOrZero(gc.CostoUltimoAnnoPrecedente))
						{
							gc.CostoUltimo = gc.CostoUltimoAnnoPrecedente.Value;
						}
						giacenzecalcolate.Add(gc);
					}
				}
			}
			// Results follow the order of listaarticoli, then listadepositi, then the stock rows
			// as read. An empty item or depot list returns an empty collection.
			return giacenzecalcolate;
		}

		/// <summary>
		/// Single item, depot and sezionale variant. Here the sezionale must match exactly in every
		/// query, so 0 selects only rows stored with sezionale 0 rather than all of them. It
		/// returns a GiacenzeCalcolo even when there is no stock row, and it also fills CostoAlto.
		/// </summary>
		public static LibreriaMagazzino.Model.GiacenzeCalcolo CalcoloGiacenze(int idarticolo, int iddeposito, int esercizio, short sezionale, DateTime finoalladata, DateTime datadocumento, Model.Dgmagazzino dgm)
		{
			ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> documentimagazzino = new ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino>();
			// Look-up table of document types, consulted for each movement when its totals are
			// applied.
			documentimagazzino = DataAccess.ArchiviProvider.GetDocumentiMagazzino();

			LibreriaMagazzino.Model.GiacenzeCalcolo gc = new LibreriaMagazzino.Model.GiacenzeCalcolo();
			gc.IdArticolo = idarticolo;
			gc.IdDeposito = iddeposito;
			gc.Esercizio = esercizio;
			gc.Sezionale = sezionale;
			// Set before any movement is applied. AggiornaGiacenze reads the item's capacity and
			// unit from it and skips every movement while it is null.
			articologiacenze = DataAccess.ArchiviProvider.GetArticoloGiacenze(idarticolo);
			#region Via Entity
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				Libreria.Model.giacenze giacenze = new Libreria.Model.giacenze();
				// top 1 keeps a single stock row. With none, HasRows is false and gc holds only
				// its ids, so existence starts at whatever value the new object holds.
				string sqlquery = "select top 1 InizialeQuantita, InizialeValore, CostoUltimoAnnoPrecedente, StockQuantita, StatoInventario, QuantitaAllaData, QuantitaInventariata, DataInventario ";
				sqlquery += "from giacenze ";
				sqlquery += "inner join articolideposito on articolideposito.Id = giacenze.IdArticoloDeposito ";
				sqlquery += "where articolideposito.IdArticolo = @idarticolo and articolideposito.IdDeposito = @iddeposito and giacenze.Esercizio = @esercizio and giacenze.Sezionale = @sezionale";
				using (DbCommand command = dbLibreriaContext.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, System.Data.DbType.Int32));
					dbLibreriaContext.Database.OpenConnection();
					using (var result = command.ExecuteReader())
					{
						if (result.HasRows)
						{
							result.Read();
							if (result["InizialeQuantita"] != System.DBNull.Value)
							{
								gc.InizialeQuantita = (decimal)result["InizialeQuantita"];
								// Existence starts from the opening quantity, exactly as in the
								// list variant.
								gc.Esistenza = (decimal)result["InizialeQuantita"];
							}
							if (result["InizialeValore"] != System.DBNull.Value) gc.InizialeValore = (decimal)result["InizialeValore"];
							if (result["CostoUltimoAnnoPrecedente"] != System.DBNull.Value) gc.CostoUltimoAnnoPrecedente = (decimal?)result["CostoUltimoAnnoPrecedente"];
							if (result["StockQuantita"] != System.DBNull.Value) gc.StockQuantita = (decimal?)result["StockQuantita"];
							if (result["StatoInventario"] != System.DBNull.Value) gc.StatoInventario = (string)result["StatoInventario"];
							if (result["QuantitaAllaData"] != System.DBNull.Value) gc.QuantitaAllaData = (decimal?)result["QuantitaAllaData"];
							if (result["QuantitaInventariata"] != System.DBNull.Value) gc.QuantitaInventariata = (decimal?)result["QuantitaInventariata"];
							if (result["DataInventario"] != System.DBNull.Value) gc.DataInventario = (DateTime?)result["DataInventario"];
						}
					}
				}
				// PrezzoVendita is converted with FunzioniNumeriche.ToDecimal only when present;
				// otherwise PrezzoListino is not set.
				if (articologiacenze.PrezzoVendita != null) gc.PrezzoListino = FunzioniNumeriche.ToDecimal(articologiacenze.PrezzoVendita);
			}
			#endregion

			ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> movimentimagazzinoarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
			ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinofifo> movimentimagazzinofifo = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinofifo>();

			#region Lettura Documenti Movimentazioni
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				#region Via SQL
				string sqlquery = null;
				// Joining documentimagazzino brings each row's document type and existence rule
				// into the same reader, so no list lookup is needed while reading.
				sqlquery += "select movimentimagazzinoarticoli.Id, movimentimagazzinoarticoli.TipoRigo, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdUnitaMisura, movimentimagazzinoarticoli.IdMovimentoMagazzino, ";
				sqlquery += "       movimentimagazzinoarticoli.IdDocumentoMagazzino, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.Sconto01, movimentimagazzinoarticoli.Sconto02, movimentimagazzinoarticoli.Sconto03, ";
				sqlquery += "       movimentimagazzinoarticoli.ScontoImporto, movimentimagazzinoarticoli.Quantita, movimentimagazzinoarticoli.PrezzoUnitario, movimentimagazzinoarticoli.TotaleImponibile, movimentimagazzinoarticoli.IdEvasione, ";
				sqlquery += "       movimentimagazzino.DataConsegnaMerce, movimentimagazzino.NumeroDocumento, movimentimagazzino.Sezionale, ";
				sqlquery += "       documentimagazzino.TipoDocumento, documentimagazzino.EsistenzaQuantita ";
				sqlquery += "from movimentimagazzinoarticoli ";
				sqlquery += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
				sqlquery += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
				sqlquery += "where movimentimagazzino.IdAzienda = @idazienda and movimentimagazzinoarticoli.IdArticolo = @idarticolo and movimentimagazzinoarticoli.IdDeposito = @iddeposito and ";
				// Filters on the exact sezionale, the year of the delivery date and the cut-off
				// date. Apart from the sezionale rule, this matches the list variant.
				sqlquery += "      year(movimentimagazzino.DataConsegnaMerce) = @esercizio and movimentimagazzino.Sezionale = @sezionale and movimentimagazzino.DataConsegnaMerce <= @finoalladata ";
				using (DbCommand command = dbLibreriaContext.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@finoalladata", finoalladata, System.Data.DbType.DateTime));
					dbLibreriaContext.Database.OpenConnection();
					using (var result = command.ExecuteReader())
					{
						// Rows are read and filtered one at a time; sorting happens once, after
						// the reader is closed.
						while (result.Read())
						{
							LibreriaMagazzino.Model.Movimentimagazzinoarticoli movimentimagazzino = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
							movimentimagazzino.Id = (int)result["Id"];
							string tipodocumento = (string)result["TipoDocumento"];
							bool movok = true;
							// The same "AF" exclusion as the list variant: a row the check flags
							// is left out of both the totals and the cost list.
							if (tipodocumento == "AF")
							{
								bool frazionario = PreventiviOrdini.GetArticoloPrevenditiOrdini(movimentimagazzino.Id);
								if (frazionario)
									movok = false;
							}
							if (movok)
							{
								if (result["TipoRigo"] != System.DBNull.Value) movimentimagazzino.TipoRigo = (string)result["TipoRigo"];
								if (result["IdArticolo"] != System.DBNull.Value) movimentimagazzino.IdArticolo = (int)result["IdArticolo"];
								if (result["IdUnitaMisura"] != System.DBNull.Value) movimentimagazzino.IdUnitaMisura = (int)result["IdUnitaMisura"];
								if (result["IdMovimentoMagazzino"] != System.DBNull.Value) movimentimagazzino.IdMovimentoMagazzino = (int)result["IdMovimentoMagazzino"];
								if (result["IdDocumentoMagazzino"] != System.DBNull.Value) movimentimagazzino.IdDocumentoMagazzino = (int)result["IdDocumentoMagazzino"];
								if (result["IdDeposito"] != System.DBNull.Value) movimentimagazzino.IdDeposito = (int)result["IdDeposito"];
								if (result["DataConsegnaMerce"] != System.DBNull.Value) movimentimagazzino.DataDocumento = (DateTime)result["DataConsegnaMerce"];
								if (result["NumeroDocumento"] != System.DBNull.Value) movimentimagazzino.NumeroDocumento = (string)result["NumeroDocumento"];
								if (result["Sezionale"] != System.DBNull.Value) movimentimagazzino.Sezionale = (byte)result["Sezionale"];
								if (result["Sconto01"] != System.DBNull.Value) movimentimagazzino.Sconto01 = (decimal)result["Sconto01"];
								if (result["Sconto02"] != System.DBNull.Value) movimentimagazzino.Sconto02 = (decimal)result["Sconto02"];
								if (result["Sconto03"] != System.DBNull.Value) movimentimagazzino.Sconto03 = (decimal)result["Sconto03"];
								if (result["ScontoImporto"] != System.DBNull.Value) movimentimagazzino.ScontoImporto = (decimal)result["ScontoImporto"];
								if (result["Quantita"] != System.DBNull.Value) movimentimagazzino.Quantita = (decimal)result["Quantita"];
								if (result["PrezzoUnitario"] != System.DBNull.Value) movimentimagazzino.PrezzoUnitario = (decimal)result["PrezzoUnitario"];
								if (result["TotaleImponibile"] != System.DBNull.Value) movimentimagazzino.TotaleImponibile = (decimal)result["TotaleImponibile"];
								if (result["IdEvasione"] != System.DBNull.Value) movimentimagazzino.IdEvasione = (int)result["IdEvasione"];
								movimentimagazzinoarticoli.Add(movimentimagazzino);
								// The cost entry is built from the same row in the same pass, so
								// both lists hold exactly the same movements.
								LibreriaMagazzino.Model.Movimentimagazzinofifo movfifo = new LibreriaMagazzino.Model.Movimentimagazzinofifo();
								movfifo.Id = movimentimagazzino.Id;
								movfifo.DataDocumento = movimentimagazzino.DataDocumento;
								movfifo.NumeroDocumento = movimentimagazzino.NumeroDocumento;
								movfifo.IdDocumentoMagazzino = movimentimagazzino.IdDocumentoMagazzino;
								movfifo.TipoRigo = movimentimagazzino.TipoRigo;
								// The existence rule comes from the joined document column, and a
								// null leaves it unset.
								if (result["EsistenzaQuantita"] != System.DBNull.Value) movfifo.EsistenzaQuantita = (string)result["EsistenzaQuantita"];
								movfifo.Quantita = movimentimagazzino.Quantita;
								movfifo.PrezzoUnitario = movimentimagazzino.PrezzoUnitario;
								movfifo.Totale = movimentimagazzino.TotaleImponibile;
								movimentimagazzinofifo.Add(movfifo);
							}
						}
						result.Close();
						// Both lists are sorted the same way, by delivery date and then by number
						// as text.
						movimentimagazzinoarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(movimentimagazzinoarticoli.OrderBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
						movimentimagazzinofifo = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinofifo>(movimentimagazzinofifo.OrderBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
					}
				}
				#endregion
			}
			#endregion
			// Order matters here, because the last-cost rule in AggiornaGiacenze only accepts a
			// movement dated on or after the last load date. First throws for a document missing
			// from the look-up table.
			foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli movmag in movimentimagazzinoarticoli)
			{
				AggiornaGiacenze(movmag, gc, documentimagazzino.First(x => x.Id == movmag.IdDocumentoMagazzino), dgm);
			}
			#region DataGrid
			// The margin starts from the availability produced by the totals just replayed. The
			// minimum stock read below is then subtracted.
			gc.MargineScorta = gc.Disponibilita;
			#region Via Sql
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				// Reads the minimum stock of the item-depot link. A null value or no row leaves
				// the margin equal to Disponibilita; availability 5 with minimum 8 gives -3.
				string sqlquery = "select top 1 ScortaMinima ";
				sqlquery += "from articolideposito ";
				sqlquery += "where IdArticolo = @idarticolo and IdDeposito = @iddeposito ";
				using (DbCommand command = dbLibreriaContext.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
					dbLibreriaContext.Database.OpenConnection();
					using (var result = command.ExecuteReader())
					{
						if (result.HasRows)
						{
							result.Read();
							if (result["ScortaMinima"] != System.DBNull.Value) gc.MargineScorta -= (decimal)result["ScortaMinima"];
						}
					}
				}
			}
			#endregion
			gc.Cmp = Prezzi.CalcoloCMP(movimentimagazzinofifo, gc, dgm.CifreDecimaliPrezzo);
			// The markup comes from the item loaded into articologiacenze.
			gc.CodificaCostoUltimo = VarieMagazzino.CodificaCostoUltimo(dgm, gc, articologiacenze.RicaricaMinima, idarticolo, iddeposito, datadocumento, dgm);
			// The same "S" zeroing as the list variant, applied after CMP and the last-cost code.
			if (articologiacenze.TipoArticolo == "S")
			{
				gc.Esistenza = 0;
				gc.MargineScorta = 0;
			}
			if (gc.MargineScorta < 0)
			{
				gc.swMargine = true;
			}
			else
			{
				gc.swMargine = false;
			}
			if (gc.Esistenza < 0)
			{
				gc.swEsistenza = true;
			}
			else
			{
				gc.swEsistenza = false;
			}
			if (gc.Disponibilita < 0)
			{
				gc.swDisponibilita = true;
			}
			else
			{
				gc.swDisponibilita = false;
			}
			if (gc.CostoUltimo == 0 && !FunzioniNumeriche.IsNullOrZero(gc.CostoUltimoAnnoPrecedente))
			{
				gc.CostoUltimo = gc.CostoUltimoAnnoPrecedente.Value;
			}
			// Read last, because LeggiCostoAlto uses bridator own query. It is not affected by the "AF"
			// exclusion.
			gc.CostoAlto = LeggiCostoAlto(idarticolo, iddeposito, esercizio, sezionale, finoalladata, dgm);
			#endregion
			return gc;
		}

		/// <summary>
		/// Returns the highest unit price among loads, meaning documents whose existence rule is
		/// '+', for the item, depot, sezionale and year up to the cut-off. Unlike the movement
		/// queries, it filters on movimentimagazzino.DataDocumento rather than on the delivery
		/// date. It applies no "AF" check and returns null when nothing matches.
		/// </summary>
		private static decimal? LeggiCostoAlto(int idarticolo, int iddeposito, int esercizio, short sezionale, DateTime finoalladata, Model.Dgmagazzino dgm)
		{
			decimal? costoalto = null;
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				Libreria.Model.giacenze giacenze = new Libreria.Model.giacenze();
				// max() without GROUP BY always yields one row. With no matching movement that row
				// holds NULL, so HasRows is true and the DBNull check leaves costoalto null.
				string sqlquery = "select max(PrezzoUnitario) as Prezzo from movimentimagazzinoarticoli ";
				sqlquery += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
				sqlquery += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
				sqlquery += "where year(movimentimagazzino.DataDocumento) = @esercizio and movimentimagazzino.DataDocumento < = @finoalladata and movimentimagazzino.Sezionale = @sezionale ";
				sqlquery += "      and  movimentimagazzinoarticoli.IdArticolo = @idarticolo and movimentimagazzinoarticoli.IdDeposito = @iddeposito ";
				sqlquery += "      and documentimagazzino.EsistenzaQuantita='+' ";
				using (DbCommand command = dbLibreriaContext.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, System.Data.DbType.Int32));
					// DbType.Date passes the cut-off as a calendar date, unlike the DateTime used
					// by the movement queries.
					command.Parameters.Add(Varie.ImpostaParametro("@finoalladata", finoalladata, System.Data.DbType.Date));
					dbLibreriaContext.Database.OpenConnection();
					using (var result = command.ExecuteReader())
					{
						if (result.HasRows)
						{
							result.Read();
							if (result["Prezzo"] != System.DBNull.Value) costoalto = (decimal?)result["Prezzo"];
						}
					}
				}
			}
			return costoalto;
		}

		/// <summary>
		/// Follows the same flow as the single-pair CalcoloGiacenze, with three differences. The
		/// movement query keeps only documents that have a value rule for last cost, loads,
		/// internal loads or opening value. No "AF" check is applied. No minimum stock, margin from
		/// availability or CostoAlto is computed, so swMargine is derived from MargineScorta as the
		/// new object holds it.
		/// </summary>
		public static LibreriaMagazzino.Model.GiacenzeCalcolo CalcoloGiacenzeRicavoMedio(int idarticolo, int iddeposito, int esercizio, short sezionale, DateTime finoalladata, DateTime datadocumento, Model.Dgmagazzino dgm)
		{
			ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> documentimagazzino = new ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino>();
			documentimagazzino = DataAccess.ArchiviProvider.GetDocumentiMagazzino();

			LibreriaMagazzino.Model.GiacenzeCalcolo gc = new LibreriaMagazzino.Model.GiacenzeCalcolo();
			gc.IdArticolo = idarticolo;
			gc.IdDeposito = iddeposito;
			gc.Esercizio = esercizio;
			gc.Sezionale = sezionale;
			// Loaded before the movements are applied, for the same reason as in CalcoloGiacenze.
			articologiacenze = DataAccess.ArchiviProvider.GetArticoloGiacenze(idarticolo);
			#region Via Entity
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				Libreria.Model.giacenze giacenze = new Libreria.Model.giacenze();
				string sqlquery = "select top 1 InizialeQuantita, InizialeValore, CostoUltimoAnnoPrecedente, StockQuantita, StatoInventario, QuantitaAllaData, QuantitaInventariata, DataInventario ";
				sqlquery += "from giacenze ";
				sqlquery += "inner join articolideposito on articolideposito.Id = giacenze.IdArticoloDeposito ";
				sqlquery += "where articolideposito.IdArticolo = @idarticolo and articolideposito.IdDeposito = @iddeposito and giacenze.Esercizio = @esercizio and giacenze.Sezionale = @sezionale";
				using (DbCommand command = dbLibreriaContext.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, System.Data.DbType.Int32));
					dbLibreriaContext.Database.OpenConnection();
					using (var result = command.ExecuteReader())
					{
						if (result.HasRows)
						{
							result.Read();
							if (result["InizialeQuantita"] != System.DBNull.Value)
							{
								gc.InizialeQuantita = (decimal)result["InizialeQuantita"];
								gc.Esistenza = (decimal)result["InizialeQuantita"];
							}
							if (result["InizialeValore"] != System.DBNull.Value) gc.InizialeValore = (decimal)result["InizialeValore"];
							if (result["CostoUltimoAnnoPrecedente"] != System.DBNull.Value) gc.CostoUltimoAnnoPrecedente = (decimal?)result["CostoUltimoAnnoPrecedente"];
							if (result["StockQuantita"] != System.DBNull.Value) gc.StockQuantita = (decimal?)result["StockQuantita"];
							if (result["StatoInventario"] != System.DBNull.Value) gc.StatoInventario = (string)result["StatoInventario"];
							if (result["QuantitaAllaData"] != System.DBNull.Value) gc.QuantitaAllaData = (decimal?)result["QuantitaAllaData"];
							if (result["QuantitaInventariata"] != System.DBNull.Value) gc.QuantitaInventariata = (decimal?)result["QuantitaInventariata"];
							if (result["DataInventario"] != System.DBNull.Value) gc.DataInventario = (DateTime?)result["DataInventario"];
						}
					}
				}
				if (articologiacenze.PrezzoVendita != null) gc.PrezzoListino = FunzioniNumeriche.ToDecimal(articologiacenze.PrezzoVendita);
			}
			#endregion

			ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> movimentimagazzinoarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
			ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinofifo> movimentimagazzinofifo = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinofifo>();

			#region Lettura Documenti Movimentazioni
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				#region Via SQL
				string sqlquery = null;
				sqlquery += "select movimentimagazzinoarticoli.Id, movimentimagazzinoarticoli.TipoRigo, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdUnitaMisura, movimentimagazzinoarticoli.IdMovimentoMagazzino, ";
				sqlquery += "       movimentimagazzinoarticoli.IdDocumentoMagazzino, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.Sconto01, movimentimagazzinoarticoli.Sconto02, movimentimagazzinoarticoli.Sconto03, ";
				sqlquery += "       movimentimagazzinoarticoli.ScontoImporto, movimentimagazzinoarticoli.Quantita, movimentimagazzinoarticoli.PrezzoUnitario, movimentimagazzinoarticoli.TotaleImponibile, movimentimagazzinoarticoli.IdEvasione, ";
				sqlquery += "       movimentimagazzino.DataConsegnaMerce, movimentimagazzino.NumeroDocumento, movimentimagazzino.Sezionale, ";
				sqlquery += "       documentimagazzino.TipoDocumento, documentimagazzino.EsistenzaQuantita ";
				sqlquery += "from movimentimagazzinoarticoli ";
				sqlquery += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
				sqlquery += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
				sqlquery += "where movimentimagazzino.IdAzienda = @idazienda and movimentimagazzinoarticoli.IdArticolo = @idarticolo and movimentimagazzinoarticoli.IdDeposito = @iddeposito and ";
				sqlquery += "      year(movimentimagazzino.DataConsegnaMerce) = @esercizio and movimentimagazzino.Sezionale = @sezionale and movimentimagazzino.DataConsegnaMerce <= @finoalladata ";
				// A movement is kept only when its document type has at least one of these four
				// value rules set. Documents whose four value columns are all null reach neither
				// the totals nor the cost list.
				sqlquery += "      and (documentimagazzino.CostoUltimoValore is not null or documentimagazzino.CarichiValore is not null or documentimagazzino.CarichiInterniValore is not null ";
				sqlquery += "           or documentimagazzino.InizialeValore is not null) ";
				using (DbCommand command = dbLibreriaContext.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@finoalladata", finoalladata, System.Data.DbType.DateTime));
					dbLibreriaContext.Database.OpenConnection();
					using (var result = command.ExecuteReader())
					{
						while (result.Read())
						{
							LibreriaMagazzino.Model.Movimentimagazzinoarticoli movimentimagazzino = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
							movimentimagazzino.Id = (int)result["Id"];
							string tipodocumento = (string)result["TipoDocumento"];
							bool movok = true;
							// movok is always true here, so every row the query returns is kept,
							// including rows of "AF" documents.
							if (movok)
							{
								if (result["TipoRigo"] != System.DBNull.Value) movimentimagazzino.TipoRigo = (string)result["TipoRigo"];
								if (result["IdArticolo"] != System.DBNull.Value) movimentimagazzino.IdArticolo = (int)result["IdArticolo"];
								if (result["IdUnitaMisura"] != System.DBNull.Value) movimentimagazzino.IdUnitaMisura = (int)result["IdUnitaMisura"];
								if (result["IdMovimentoMagazzino"] != System.DBNull.Value) movimentimagazzino.IdMovimentoMagazzino = (int)result["IdMovimentoMagazzino"];
								if (result["IdDocumentoMagazzino"] != System.DBNull.Value) movimentimagazzino.IdDocumentoMagazzino = (int)result["IdDocumentoMagazzino"];
								if (result["IdDeposito"] != System.DBNull.Value) movimentimagazzino.IdDeposito = (int)result["IdDeposito"];
								if (result["DataConsegnaMerce"] != System.DBNull.Value) movimentimagazzino.DataDocumento = (DateTime)result["DataConsegnaMerce"];
								if (result["NumeroDocumento"] != System.DBNull.Value) movimentimagazzino.NumeroDocumento = (string)result["NumeroDocumento"];
								if (result["Sezionale"] != System.DBNull.Value) movimentimagazzino.Sezionale = (byte)result["Sezionale"];
								if (result["Sconto01"] != System.DBNull.Value) movimentimagazzino.Sconto01 = (decimal)result["Sconto01"];
								if (result["Sconto02"] != System.DBNull.Value) movimentimagazzino.Sconto02 = (decimal)result["Sconto02"];
								if (result["Sconto03"] != System.DBNull.Value) movimentimagazzino.Sconto03 = (decimal)result["Sconto03"];
								if (result["ScontoImporto"] != System.DBNull.Value) movimentimagazzino.ScontoImporto = (decimal)result["ScontoImporto"];
								if (result["Quantita"] != System.DBNull.Value) movimentimagazzino.Quantita = (decimal)result["Quantita"];
								if (result["PrezzoUnitario"] != System.DBNull.Value) movimentimagazzino.PrezzoUnitario = (decimal)result["PrezzoUnitario"];
								if (result["TotaleImponibile"] != System.DBNull.Value) movimentimagazzino.TotaleImponibile = (decimal)result["TotaleImponibile"];
								if (result["IdEvasione"] != System.DBNull.Value) movimentimagazzino.IdEvasione = (int)result["IdEvasione"];
								movimentimagazzinoarticoli.Add(movimentimagazzino);
								LibreriaMagazzino.Model.Movimentimagazzinofifo movfifo = new LibreriaMagazzino.Model.Movimentimagazzinofifo();
								movfifo.Id = movimentimagazzino.Id;
								movfifo.DataDocumento = movimentimagazzino.DataDocumento;
								movfifo.NumeroDocumento = movimentimagazzino.NumeroDocumento;
								movfifo.IdDocumentoMagazzino = movimentimagazzino.IdDocumentoMagazzino;
								movfifo.TipoRigo = movimentimagazzino.TipoRigo;
								if (result["EsistenzaQuantita"] != System.DBNull.Value) movfifo.EsistenzaQuantita = (string)result["EsistenzaQuantita"];
								movfifo.Quantita = movimentimagazzino.Quantita;
								movfifo.PrezzoUnitario = movimentimagazzino.PrezzoUnitario;
								movfifo.Totale = movimentimagazzino.TotaleImponibile;
								movimentimagazzinofifo.Add(movfifo);
							}
						}
						result.Close();
						movimentimagazzinoarticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(movimentimagazzinoarticoli.OrderBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
						movimentimagazzinofifo = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinofifo>(movimentimagazzinofifo.OrderBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
					}
				}
				#endregion
			}
			#endregion
			// Applied in sorted order, for the same date rule as in the single-pair variant.
			foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli movmag in movimentimagazzinoarticoli)
			{
				AggiornaGiacenze(movmag, gc, documentimagazzino.First(x => x.Id == movmag.IdDocumentoMagazzino), dgm);
			}
			// Because of the query filter, the cost list here holds only documents with value
			// rules, so Cmp can differ from the one CalcoloGiacenze returns for the same pair.
			gc.Cmp = Prezzi.CalcoloCMP(movimentimagazzinofifo, gc, dgm.CifreDecimaliPrezzo);
			gc.CodificaCostoUltimo = VarieMagazzino.CodificaCostoUltimo(dgm, gc, articologiacenze.RicaricaMinima, idarticolo, iddeposito, datadocumento, dgm);
			if (articologiacenze.TipoArticolo == "S")
			{
				gc.Esistenza = 0;
				gc.MargineScorta = 0;
			}
			if (gc.MargineScorta < 0)
			{
				gc.swMargine = true;
			}
			else
			{
				gc.swMargine = false;
			}
			if (gc.Esistenza < 0)
			{
				gc.swEsistenza = true;
			}
			else
			{
				gc.swEsistenza = false;
			}
			if (gc.Disponibilita < 0)
			{
				gc.swDisponibilita = true;
			}
			else
			{
				gc.swDisponibilita = false;
			}
			// The same previous-year fallback for the last cost as in the other variants.
			if (gc.CostoUltimo == 0 && !FunzioniNumeriche.IsNullOrZero(gc.CostoUltimoAnnoPrecedente))
			{
				gc.CostoUltimo = gc.CostoUltimoAnnoPrecedente.Value;
			}
			return gc;
		}

		/// <summary>
		/// Applies one movement to the running totals in gc. Each total changes according to the
		/// rule character in bridator document type field: "+" adds, "-" subtracts, "0" resets, "S"
		/// replaces, and an empty field leaves the total alone. Rows with TipoRigo "R" are applied
		/// with the opposite sign and never update the last cost.
		/// </summary>
		private static void AggiornaGiacenze(Model.Movimentimagazzinoarticoli item, LibreriaMagazzino.Model.GiacenzeCalcolo gc, Model.Documentimagazzino documentimagazzino, Model.Dgmagazzino dgm)
		{
			//Quantita' codice Unita' di Misura
			const int quantitaunmisura = 1;

			// Percentage discounts are divided by 100 and applied in cascade. With two decimal
			// places, price 10.00 and Sconto01 10 take off 1.00, leaving 9.00. Sconto02 5 then
			// takes 9.00*5/100 = 0.45, leaving 8.55.
			int numerarrotondamenti = 100;
			// A segno of -1 for rows with TipoRigo "R" flips both quantity and amount, so a "+"
			// rule subtracts them.
			int segno = 1;
			if (item.TipoRigo == "R")
				segno = -1;
			// With no item loaded, the movement is ignored completely, including bridator values.
			if (articologiacenze == null)
				return;
			#region Quantita'
			// A null quantity stays null and later leaves every quantity total unchanged, because
			// AggiornaGiacenzeQuantita returns the total untouched for null input.
			decimal? quantita = item.Quantita;
			if (!FunzioniNumeriche.IsNullOrZero(quantita))
			{
				quantita = quantita * segno;
			}
			// The quantity is converted when the row's unit differs from the item's own unit and
			// the item has a capacity other than 0 or 1. It is then divided by that capacity, so
			// 24 with capacity 12 becomes 2. A row with no unit skips the conversion.
			if (!FunzioniNumeriche.IsNullOrZero(item.IdUnitaMisura) && !FunzioniNumeriche.IsNullOrZero(articologiacenze.Capacita)
				&& articologiacenze.Capacita != quantitaunmisura && (item.IdUnitaMisura != articologiacenze.IdUnitaMisura))
			{
				quantita = quantita / articologiacenze.Capacita;
			}
			// An evasion link counts only when the referenced movement exists and belongs to an
			// "IMP" or "ORD" document. Otherwise idevasione becomes null, and the order and
			// commitment totals depend on the document type test alone. A new context is opened
			// for each row with a link.
			int? idevasione = item.IdEvasione;
			if (!FunzioniNumeriche.IsNullOrZero(idevasione))
			{
				using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
				{
					var movimentoevaso = dbLibreriaContext.movimentimagazzinoarticoli.FirstOrDefault(x => x.Id == idevasione);
					if (movimentoevaso != null)
					{
						var documentoevaso = dbLibreriaContext.documentimagazzino.FirstOrDefault(x => x.Id == movimentoevaso.IdDocumentoMagazzino);
						if (documentoevaso != null)
						{
							if ((documentoevaso.TipoDocumento != "IMP") && (documentoevaso.TipoDocumento != "ORD"))
								idevasione = null;
						}
						else
						{
							idevasione = null;
						}
					}
					else
					{
						idevasione = null;
					}
				}
			}
			// DateTime.MinValue stands for no previous load date in the cost date rule.
			DateTime datacosto = System.DateTime.MinValue;
			#endregion
			#region ...
			// Each quantity total changes only when its own rule in the document type is set. Each
			// call touches a different total, so their order does not matter.
			if (!string.IsNullOrEmpty(documentimagazzino.InizialeQuantita))
				gc.InizialeQuantita = AggiornaGiacenzeQuantita(gc.InizialeQuantita, quantita, documentimagazzino.InizialeQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.CarichiQuantita))
				gc.CarichiQuantita = AggiornaGiacenzeQuantita(gc.CarichiQuantita, quantita, documentimagazzino.CarichiQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.ScarichiQuantita))
				gc.ScarichiQuantita = AggiornaGiacenzeQuantita(gc.ScarichiQuantita, quantita, documentimagazzino.ScarichiQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.RientriQuantita))
				gc.RientroQuantita = AggiornaGiacenzeQuantita(gc.RientroQuantita, quantita, documentimagazzino.RientriQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.ResiFornitoriQuantita))
				gc.ResoFornitoreQuantita = AggiornaGiacenzeQuantita(gc.ResoFornitoreQuantita, quantita, documentimagazzino.ResiFornitoriQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.ResiClientiQuantita))
				gc.ResoClienteQuantita = AggiornaGiacenzeQuantita(gc.ResoClienteQuantita, quantita, documentimagazzino.ResiClientiQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.CarichiInterniQuantita))
				gc.CarichiInterniQuantita = AggiornaGiacenzeQuantita(gc.CarichiInterniQuantita, quantita, documentimagazzino.CarichiInterniQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.ScarichiInterniQuantita))
				gc.ScarichiInterniQuantita = AggiornaGiacenzeQuantita(gc.ScarichiInterniQuantita, quantita, documentimagazzino.ScarichiInterniQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.CarichiPassaggiQuantita))
				gc.CarichiPassaggiQuantita = AggiornaGiacenzeQuantita(gc.CarichiPassaggiQuantita, quantita, documentimagazzino.CarichiPassaggiQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.ScarichiPassaggiQuantita))
				gc.ScarichiPassaggiQuantita = AggiornaGiacenzeQuantita(gc.ScarichiPassaggiQuantita, quantita, documentimagazzino.ScarichiPassaggiQuantita);
			if (!string.IsNullOrEmpty(documentimagazzino.EsistenzaQuantita))
				gc.Esistenza = AggiornaGiacenzeQuantita(gc.Esistenza, quantita, documentimagazzino.EsistenzaQuantita);
			// Order and commitment totals change for "IMP" and "ORD" documents and for any row
			// that still evades one, using the current document's rules. No emptiness check is
			// needed: an empty or null rule falls to the default case and leaves the total as it
			// is.
			if ((documentimagazzino.TipoDocumento == "IMP") || (documentimagazzino.TipoDocumento == "ORD") || !FunzioniNumeriche.IsNullOrZero(idevasione))
			{
				gc.OrdiniFornitoreQuantita = AggiornaGiacenzeQuantita(gc.OrdiniFornitoreQuantita, quantita, documentimagazzino.OrdiniFornitoreQuantita);
				gc.ImpegniClienteQuantita = AggiornaGiacenzeQuantita(gc.ImpegniClienteQuantita, quantita, documentimagazzino.ImpegniClientiQuantita);
			}
			#endregion
			#region Costo
			// The amount gets the same sign as the quantity, so "R" rows reverse values as well.
			decimal? totale = item.TotaleImponibile;
			if (!FunzioniNumeriche.IsNullOrZero(totale))
			{
				totale = totale * segno;
			}
			if (!string.IsNullOrEmpty(documentimagazzino.InizialeValore))
			{
				// Each value total follows its own rule in the document type, like the quantities
				// above.
				gc.InizialeValore = AggiornaGiacenzeValore(gc.InizialeValore, totale, documentimagazzino.InizialeValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.CarichiValore))
			{
				gc.CarichiValore = AggiornaGiacenzeValore(gc.CarichiValore, totale, documentimagazzino.CarichiValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.ScarichiValore))
			{
				gc.ScarichiValore = AggiornaGiacenzeValore(gc.ScarichiValore, totale, documentimagazzino.ScarichiValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.RientriValore))
			{
				gc.RientroValore = AggiornaGiacenzeValore(gc.RientroValore, totale, documentimagazzino.RientriValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.ResiFornitoriValore))
			{
				gc.ResoFornitoreValore = AggiornaGiacenzeValore(gc.ResoFornitoreValore, totale, documentimagazzino.ResiFornitoriValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.ResiClientiValore))
			{
				gc.ResoClienteValore = AggiornaGiacenzeValore(gc.ResoClienteValore, totale, documentimagazzino.ResiClientiValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.CarichiInterniValore))
			{
				gc.CarichiInterniValore = AggiornaGiacenzeValore(gc.CarichiInterniValore, totale, documentimagazzino.CarichiInterniValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.ScarichiInterniValore))
			{
				gc.ScarichiInterniValore = AggiornaGiacenzeValore(gc.ScarichiInterniValore, totale, documentimagazzino.ScarichiInterniValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.CarichiPassaggiValore))
			{
				gc.CarichiPassaggiValore = AggiornaGiacenzeValore(gc.CarichiPassaggiValore, totale, documentimagazzino.CarichiPassaggiValore);
			}
			if (!string.IsNullOrEmpty(documentimagazzino.ScarichiPassaggiValore))
			{
				gc.ScarichiPassaggiValore = AggiornaGiacenzeValore(gc.ScarichiPassaggiValore, totale, documentimagazzino.ScarichiPassaggiValore);
			}
			// Rows with TipoRigo "R" never touch the last cost or the last load and unload dates.
			if (item.TipoRigo != "R")
			{
				// A candidate is computed from a copy and written back to gc only when the
				// conditions below hold.
				decimal costoattuale = gc.CostoUltimo;
				datacosto = System.DateTime.MinValue;
				decimal? valoreunitario = item.PrezzoUnitario;
				if (!FunzioniNumeriche.IsNullOrZero(valoreunitario))
				{
					// The fixed discount is taken off first, then each percentage in turn. All of
					// this is skipped when the price is null or zero.
					if (item.ScontoImporto != null)
					{
						valoreunitario = valoreunitario - item.ScontoImporto;
					}
					if (item.Sconto01 != null)
					{
						// CifreDecimaliPrezzo.Value throws when dgm holds no decimal count, so any
						// percentage discount needs that setting present.
						valoreunitario = valoreunitario - FunzioniNumeriche.Arrotonda((decimal)(valoreunitario * item.Sconto01) / numerarrotondamenti, (int)dgm.CifreDecimaliPrezzo.Value);
					}
					if (item.Sconto02 != null)
					{
						valoreunitario = valoreunitario - FunzioniNumeriche.Arrotonda((decimal)(valoreunitario * item.Sconto02) / numerarrotondamenti, (int)dgm.CifreDecimaliPrezzo.Value);
					}
					if (item.Sconto03 != null)
					{
						valoreunitario = valoreunitario - FunzioniNumeriche.Arrotonda((decimal)(valoreunitario * item.Sconto03) / numerarrotondamenti, (int)dgm.CifreDecimaliPrezzo.Value);
					}
				}
				// The last load date is the lower bound for the cost rule. When it is null,
				// MinValue lets any movement pass.
				if (gc.CarichiUltimaData != null)
					datacosto = (DateTime)gc.CarichiUltimaData;
				// Only a set last-cost rule together with a non-zero net price can change the
				// candidate cost.
				if (!string.IsNullOrEmpty(documentimagazzino.CostoUltimoValore) && !FunzioniNumeriche.IsNullOrZero(valoreunitario))
					AggiornaGiacenze(ref costoattuale, datacosto, valoreunitario, item.DataDocumento, documentimagazzino.CostoUltimoValore);
				// Rule "0" always writes the candidate and this movement's date; the candidate is
				// 0 after a non-zero price and the old cost after a zero one. Rule "S" writes only
				// a non-zero candidate for a non-zero quantity. Example: "S" with net 8.55 and
				// quantity 3 gives CostoUltimo 8.55, while quantity 0 keeps the old cost.
				if ((documentimagazzino.CostoUltimoValore == "0") ||
					((documentimagazzino.CostoUltimoValore == "S") && (costoattuale != 0 && !FunzioniNumeriche.IsNullOrZero(quantita))))
				{
					gc.CostoUltimo = costoattuale;
					gc.CarichiUltimaData = item.DataDocumento;
				}
				// The last unload date follows documents whose unload value rule is "+".
				if (documentimagazzino.ScarichiValore == "+")
				{
					gc.ScarichiUltimaData = item.DataDocumento;
				}
			}
			#endregion
		}

		/// <summary>
		/// Applies one rule character to a quantity total. With total 10 and movement 3, "+" gives
		/// 13, "-" 7, "0" 0 and "S" 3. Any other character, or an empty or null rule, gives 10. A
		/// null movement quantity returns the total unchanged, even for "0".
		/// </summary>
		public static decimal AggiornaGiacenzeQuantita(decimal quantita, decimal? qta, string quantitasegno)
		{
			if (qta != null)
			{
				switch (quantitasegno)
				{
					case "+":
						if (qta != null)
							quantita = quantita + (decimal)qta;
						break;
					case "-":
						if (qta != null)
							quantita = quantita - (decimal)qta;
						break;
					case "0":
						quantita = 0;
						break;
					case "S":
						if (qta != null)
							quantita = (decimal)qta;
						break;
					default:
						break;
				}
			}
			return quantita;
		}

		/// <summary>
		/// Uses the same rules as AggiornaGiacenzeQuantita, applied to a value total. With total
		/// 100.00 and amount 25.00, "+" gives 125.00, "-" 75.00, "0" 0 and "S" 25.00. A null amount
		/// leaves 100.00.
		/// </summary>
		public static decimal AggiornaGiacenzeValore(decimal valore, decimal? totale, string valoresegno)
		{
			if (totale != null)
			{
				switch (valoresegno)
				{
					case "+":
						if (totale != null)
							valore = valore + (decimal)totale;
						break;
					case "-":
						if (totale != null)
							valore = valore - (decimal)totale;
						break;
					case "0":
						valore = 0;
						break;
					case "S":
						if (totale != null)
							valore = (decimal)totale;
						break;
					default:
						break;
				}
			}
			return valore;
		}

		/// <summary>
		/// Last-cost rule: only "0" (clear) and "S" (take the unit price) change the cost, while
		/// "+", "-" and a null price leave it. It applies only with no previous load date or when
		/// the movement is on or after it, so an earlier movement cannot replace a later cost.
		/// </summary>
		private static void AggiornaGiacenze(ref decimal ultimovalore, DateTime dataultimovalore, decimal? valoreunitario, DateTime datadocumento, string segnovalore)
		{
			if (valoreunitario != null)
			{
				if (dataultimovalore == System.DateTime.MinValue || dataultimovalore <= datadocumento)
				{
					switch (segnovalore)
					{
						case "0":
							ultimovalore = 0;
							break;
						case "S":
							ultimovalore = (decimal)valoreunitario;
							break;
						default:
							break;
					}
				}
			}
		}

		/// <summary>
		/// Builds one EsistenzaVuoti per customer, destination, depot and empty item from the
		/// movements of the given request type, up to datadocumento when given. Opening, load and
		/// return quantities follow each document's rule characters, and the latest ordinary
		/// delivery is tracked. A second pass fills the item, destination and depot descriptions.
		/// </summary>
		public static ObservableCollection<LibreriaMagazzino.Model.EsistenzaVuoti> LeggiVuoti(string tiporichiesta, int? idcliente, int? iddestinazione, int? iddeposito, int? idarticolo, DateTime? datadocumento, string numerodocumento, Model.Dgmagazzino dgm)
		{
			string sqlquery = string.Empty;

			ObservableCollection<LibreriaMagazzino.Model.EsistenzaVuoti> datidb = new ObservableCollection<Model.EsistenzaVuoti>();

			// With this setting, destinations are neither filtered nor used as a grouping key; the
			// same reset is repeated for each row below.
			if (dgm.swVuotiSenzaDestinazioni == true)
				iddestinazione = null;
			// The first SELECT takes rows whose item has an empty code; the second takes rows of
			// return or adjustment documents, whatever the item. UNION drops rows that are
			// identical in every selected column, so two equal lines of one document count once.
			sqlquery += "(select movimentimagazzino.IdClifor,  movimentimagazzino.IdDestinazione, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, ";
			sqlquery += "movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.Quantita, ";
			sqlquery += "articolo.IdCodiceArticoloVuoto, ";
			sqlquery += "documentimagazzino.swResoVuoti, documentimagazzino.swRettificaVuoti, documentimagazzino.InizialeQuantita, documentimagazzino.EsistenzaQuantita ";
			sqlquery += "from movimentimagazzinoarticoli ";
			sqlquery += "inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
			sqlquery += "inner join articoli as articolo on articolo.Id = movimentimagazzinoarticoli.IdArticolo ";
			sqlquery += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
			sqlquery += "where movimentimagazzino.IdAzienda = @idazienda ";
			// The header's document id must equal the row's own document id, so only rows that
			// agree with their header are read.
			sqlquery += "      and movimentimagazzinoarticoli.IdArticolo is not null and movimentimagazzino.IdDocumentiMagazzino = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
			// tiporichiesta is compared as a string. Its value "C" also reverses the load signs
			// further down.
			sqlquery += "      and documentimagazzino.TipoRichiesta = @tiporichesta ";
			sqlquery += "      and articolo.IdCodiceArticoloVuoto is not null ";
			// A null or zero filter leaves bridator condition out. The parameter is still added,
			// because unused parameters do no harm.
			if (!FunzioniNumeriche.IsNullOrZero(idcliente))
				sqlquery += "      and movimentimagazzino.IdClifor = @idcliente ";
			if (!FunzioniNumeriche.IsNullOrZero(iddestinazione))
				sqlquery += "      and movimentimagazzino.IdDestinazione = @iddestinazione ";
			if (!FunzioniNumeriche.IsNullOrZero(iddeposito))
				sqlquery += "      and movimentimagazzinoarticoli.IdDeposito = @iddeposito ";
			if (!FunzioniNumeriche.IsNullOrZero(idarticolo))
				sqlquery += "      and movimentimagazzinoarticoli.IdArticolo = @idarticolo ";
			sqlquery += ") ";
			sqlquery += "UNION ";
			sqlquery += "(select movimentimagazzino.IdClifor,  movimentimagazzino.IdDestinazione, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, ";
			sqlquery += "movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.Quantita, ";
			sqlquery += "articolo.IdCodiceArticoloVuoto, ";
			sqlquery += "documentimagazzino.swResoVuoti, documentimagazzino.swRettificaVuoti, documentimagazzino.InizialeQuantita, documentimagazzino.EsistenzaQuantita ";
			sqlquery += "from movimentimagazzinoarticoli ";
			sqlquery += "inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
			sqlquery += "inner join articoli as articolo on articolo.Id = movimentimagazzinoarticoli.IdArticolo ";
			sqlquery += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
			sqlquery += "where movimentimagazzino.IdAzienda = @idazienda ";
			sqlquery += "      and movimentimagazzinoarticoli.IdArticolo is not null and movimentimagazzino.IdDocumentiMagazzino = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
			sqlquery += "      and documentimagazzino.TipoRichiesta = @tiporichesta ";
			sqlquery += "      and (documentimagazzino.swResoVuoti = 1 or documentimagazzino.swRettificaVuoti = 1) ";
			if (!FunzioniNumeriche.IsNullOrZero(idcliente))
				sqlquery += "      and movimentimagazzino.IdClifor = @idcliente ";
			if (!FunzioniNumeriche.IsNullOrZero(iddestinazione))
				sqlquery += "      and movimentimagazzino.IdDestinazione = @iddestinazione ";
			if (!FunzioniNumeriche.IsNullOrZero(iddeposito))
				sqlquery += "      and movimentimagazzinoarticoli.IdDeposito = @iddeposito ";
			if (!FunzioniNumeriche.IsNullOrZero(idarticolo))
				sqlquery += "      and movimentimagazzinoarticoli.IdArticolo = @idarticolo ";
			sqlquery += ") ";
			// The query runs once, and all grouping happens in memory while the rows are read.
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				using (DbCommand command = dbLibreriaContext.Database.GetDbConnection().CreateCommand())
				{
					command.CommandText = sqlquery;
					command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@tiporichesta", tiporichiesta, System.Data.DbType.String));
					command.Parameters.Add(Varie.ImpostaParametro("@idcliente", idcliente, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddestinazione", iddestinazione, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
					command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
					dbLibreriaContext.Database.OpenConnection();
					// Timeout counted in seconds, ten minutes here.
					command.CommandTimeout = 600;
					int i = 0;
					using (var result = command.ExecuteReader())
					{
						while (result.Read())
						{
							i++;
							int id = 0;
							DateTime? DataDocumento = null;
							int? idvuoto = null;
							bool? swResoVuoti = null;
							bool? swRettificaVuoti = null;
							int? idDestinazione = null;
							int clienteid = 0;
							int depositoid = 0;
							string NumeroDocumento = string.Empty;
							string InizialeQuantita = string.Empty;
							decimal? Quantita = null;
							string EsistenzaQuantita = string.Empty;
							// These three values are cast without a DBNull check. IdArticolo is
							// non-null by the query's own condition.
							id = (int)result["IdArticolo"];
							clienteid = (int)result["IdClifor"];
							depositoid = (int)result["IdDeposito"];
							if (result["DataDocumento"] != System.DBNull.Value) DataDocumento = (DateTime)result["DataDocumento"];
							if (result["IdCodiceArticoloVuoto"] != System.DBNull.Value) idvuoto = (int)result["IdCodiceArticoloVuoto"];
							if (result["swResoVuoti"] != System.DBNull.Value) swResoVuoti = (bool)result["swResoVuoti"];
							if (result["swRettificaVuoti"] != System.DBNull.Value) swRettificaVuoti = (bool)result["swRettificaVuoti"];
							if (result["IdDestinazione"] != System.DBNull.Value) idDestinazione = (int)result["IdDestinazione"];
							if (result["NumeroDocumento"] != System.DBNull.Value) NumeroDocumento = (string)result["NumeroDocumento"];
							if (result["InizialeQuantita"] != System.DBNull.Value) InizialeQuantita = (string)result["InizialeQuantita"];
							if (result["Quantita"] != System.DBNull.Value) Quantita = (decimal)result["Quantita"];
							if (result["EsistenzaQuantita"] != System.DBNull.Value) EsistenzaQuantita = (string)result["EsistenzaQuantita"];

							bool esci = false;
							// When datadocumento is given, rows dated after it are skipped. Rows
							// with no date are skipped too, because a comparison with null is
							// false. Without datadocumento every row is kept.
							if (datadocumento != null && !(DataDocumento <= datadocumento))
								esci = true;
							if (esci == false)
							{
								// Return and adjustment rows already concern the empty item
								// itself, so the item is used as bridator own empty code.
								if (swResoVuoti == true || swRettificaVuoti == true)
								{
									idvuoto = id;
								}
								// Reuses the parameter variable as the row's destination. The
								// query was built earlier, so this affects only the grouping key
								// and the stored destination.
								iddestinazione = idDestinazione;
								if (dgm.swVuotiSenzaDestinazioni == true)
									iddestinazione = null;
								// Linear search for the row's group; a group is created the first
								// time its key appears.
								Model.EsistenzaVuoti datiesistenza = datidb.Where(dati => dati.idCliente == clienteid && dati.IdDestinazione == iddestinazione && dati.IdDeposito == depositoid && dati.IdArticolo == idvuoto).FirstOrDefault();
								if (datiesistenza == null)
								{
									datiesistenza = new Model.EsistenzaVuoti();
									datiesistenza.idCliente = clienteid;
									datiesistenza.IdDestinazione = iddestinazione;
									datiesistenza.IdDeposito = depositoid;
									// The empty code comes from the row, or from the item itself
									// for return and adjustment rows.
									datiesistenza.IdArticolo = (int)idvuoto;
									datidb.Add(datiesistenza);
								}
								// Document numbers are compared as the integers
								// VarieMagazzino.EstraiNumero returns, not as text.
								int numeroultimodocum = (int)VarieMagazzino.EstraiNumero(datiesistenza.NumeroUltimoDocumento);
								int numerodocum = (int)VarieMagazzino.EstraiNumero(NumeroDocumento);
								int numerodocumparametro = (int)VarieMagazzino.EstraiNumero(numerodocumento);
								bool documentoinelaborazione = false;
								// The document being processed is recognised by date and extracted
								// number, so it only adds to Consegnata and bridator quantity is not
								// counted twice in the balance.
								if (!FunzioniNumeriche.IsNullOrZero(datadocumento) && !string.IsNullOrEmpty(numerodocumento) &&
									datadocumento == DataDocumento && numerodocum == numerodocumparametro)
								{
									documentoinelaborazione = true;
								}
								if (!documentoinelaborazione)
								{
									// Opening rule: "+" adds and "-" subtracts. "0" clears to null
									// rather than zero, and "S" replaces the value with this row's
									// quantity. Any other value leaves it unchanged.
									switch (InizialeQuantita)
									{
										case "+":
											datiesistenza.QuantitaIniziale = FunzioniNumeriche.AggiungiValore(datiesistenza.QuantitaIniziale, Quantita);
											break;
										case "-":
											datiesistenza.QuantitaIniziale = FunzioniNumeriche.SottraiValore(datiesistenza.QuantitaIniziale, Quantita);
											break;
										case "0":
											datiesistenza.QuantitaIniziale = null;
											break;
										case "S":
											datiesistenza.QuantitaIniziale = Quantita;
											break;
										default:
											break;
									}
									// For request type "C" the signs are reversed. For example, 5
									// on a "-" document adds 5 to QuantitaCarichi for "C" and
									// subtracts 5 for any other type. Documents with other
									// existence rules leave it unchanged.
									switch (EsistenzaQuantita)
									{
										case "-":
											if (tiporichiesta == "C")
												datiesistenza.QuantitaCarichi = FunzioniNumeriche.AggiungiValore(datiesistenza.QuantitaCarichi, Quantita);
											else
												datiesistenza.QuantitaCarichi = FunzioniNumeriche.SottraiValore(datiesistenza.QuantitaCarichi, Quantita);
											break;
										case "+":
											if (tiporichiesta == "C")
												datiesistenza.QuantitaCarichi = FunzioniNumeriche.SottraiValore(datiesistenza.QuantitaCarichi, Quantita);
											else
												datiesistenza.QuantitaCarichi = FunzioniNumeriche.AggiungiValore(datiesistenza.QuantitaCarichi, Quantita);
											break;
										default:
											break;
									}
									// Return documents add their quantity to QuantitaResi
									// unchanged, whatever the request type.
									if (swResoVuoti == true)
										datiesistenza.QuantitaResi = FunzioniNumeriche.AggiungiValore(datiesistenza.QuantitaResi, Quantita);
									// Only ordinary delivery documents set the last document. A
									// later date, or the same date with a higher number, replaces
									// it, and only bridator own rows add to QuantitaUltimoDocumento.
									// The rows come in no particular order, so an earlier document
									// can reset that quantity before a later one.
									if ((swRettificaVuoti == null || swRettificaVuoti == false) && (swResoVuoti == null || swResoVuoti == false))
									{
										// The first ordinary delivery seen for a group simply
										// becomes its last document.
										if (FunzioniNumeriche.IsNullOrZero(datiesistenza.DataUltimoDocumento) && string.IsNullOrEmpty(datiesistenza.NumeroUltimoDocumento))
										{
											datiesistenza.DataUltimoDocumento = DataDocumento;
											datiesistenza.NumeroUltimoDocumento = NumeroDocumento;
											datiesistenza.QuantitaUltimoDocumento = null;
										}
										if (DataDocumento > datiesistenza.DataUltimoDocumento)
										{
											datiesistenza.DataUltimoDocumento = DataDocumento;
											datiesistenza.NumeroUltimoDocumento = NumeroDocumento;
											datiesistenza.QuantitaUltimoDocumento = null;
										}
										if (DataDocumento == datiesistenza.DataUltimoDocumento && numerodocum > numeroultimodocum)
										{
											datiesistenza.DataUltimoDocumento = DataDocumento;
											datiesistenza.NumeroUltimoDocumento = NumeroDocumento;
											datiesistenza.QuantitaUltimoDocumento = null;
										}
										// Example: the last document is number 7 on a given day. A
										// row of the same day numbered 9 first resets
										// QuantitaUltimoDocumento to null, then applies its own
										// quantity with the sign rule below. A later row of number
										// 9 adds to that.
										if (DataDocumento == datiesistenza.DataUltimoDocumento && NumeroDocumento == datiesistenza.NumeroUltimoDocumento)
										{
											if (EsistenzaQuantita == "-")
											{
												if (tiporichiesta == "C")
													datiesistenza.QuantitaUltimoDocumento = FunzioniNumeriche.AggiungiValore(datiesistenza.QuantitaUltimoDocumento, Quantita);
												else
													datiesistenza.QuantitaUltimoDocumento = FunzioniNumeriche.SottraiValore(datiesistenza.QuantitaUltimoDocumento, Quantita);
											}
											if (EsistenzaQuantita == "+")
											{
												if (tiporichiesta == "C")
													datiesistenza.QuantitaUltimoDocumento = FunzioniNumeriche.SottraiValore(datiesistenza.QuantitaUltimoDocumento, Quantita);
												else
													datiesistenza.QuantitaUltimoDocumento = FunzioniNumeriche.AggiungiValore(datiesistenza.QuantitaUltimoDocumento, Quantita);
											}
										}
									}
									// An adjustment replaces the balance: opening and returns are
									// cleared, and loads are set to the adjustment quantity. Rows
									// read before it are lost, while rows read after it still add.
									if (swRettificaVuoti == true)
									{
										datiesistenza.QuantitaIniziale = null;
										datiesistenza.QuantitaCarichi = Quantita;
										datiesistenza.QuantitaResi = null;
									}
								}
								else {
									// Lines of the document being processed only add to
									// Consegnata, so what it delivers is shown apart from the
									// balance.
									if (numerodocum == numerodocumparametro)
										datiesistenza.Consegnata = FunzioniNumeriche.AggiungiValore(datiesistenza.Consegnata, Quantita);
								}
							}
						}
					}
				}
			}
			// A second pass with its own context. First throws for a missing item, destination,
			// registry record or depot. The destination name is read from RagionprineVane on the
			// registry record linked to the destination.
			using (LibreriaDBContext dbLibreriaContext = new LibreriaDBContext())
			{
				foreach (LibreriaMagazzino.Model.EsistenzaVuoti item in datidb)
				{
					Libreria.Model.articoli articoli = dbLibreriaContext.articoli.First(x => x.Id == item.IdArticolo);
					item.DescrizioneVuoto = articoli.Descrizione;
					item.Articolo = articoli.Codice;
					if (!FunzioniNumeriche.IsNullOrZero(item.IdDestinazione))
					{
						Libreria.Model.clifordestinazioni destinazione = dbLibreriaContext.clifordestinazioni.First(x => x.Id == item.IdDestinazione);
						Libreria.Model.anagrafica anagrafica = dbLibreriaContext.anagrafica.First(x => x.Id == destinazione.IdAnagrafica);
						item.Destinazione = anagrafica.RagionprineVane;
					}
					Libreria.Model.deposito datiDeposito = dbLibreriaContext.deposito.First(x => x.Id == item.IdDeposito);
					item.Deposito = datiDeposito.Descrizione;
				}
			}
			// Groups are returned in the order their keys first appeared.
			return datidb;
		}
	}
}
