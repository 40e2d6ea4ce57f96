/*
 * Private helpers of the hotel-contract provider that read and build booking data. They total a
 * booking detail's guests and rooms, expand a package's charges into dated charges on a detail,
 * find the customer linked to a contract and hand out a free booking number. The lookup helpers
 * each open and dispose their own LibreriaDBContext.
 */
using Libreria;
using CtrHotel.Model;
using System;
using System.Linq;

namespace CtrHotel.DataAccess
{
	public partial class CtrHotelProvider
	{
		/// <summary>
		/// Totals add the detail's type rows to its "C" resources that start on arrival or have no
		/// start date. Each such resource not flagged as a new arrival counts as one room.
		/// </summary>
		private void CaricaTotaliPrenotazione(int iddettaglio, out int totaleospiti, out int totalecamere)
		{
			totaleospiti = 0;
			totalecamere = 0;
			using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
			{
				var v = from Tdett in context.prenotazionidettaglio
						where Tdett.Id == iddettaglio
						select new
						{
							dettaglio = Tdett,
							tipologie = from Ttip in Tdett.prenotazionitipologie
										select new { tipologia = Ttip.tipologierisorse, quantita = Ttip.Quantita, numeroospiti = Ttip.NumeroOspiti },
							risorse = from Tris in Tdett.prenotazionirisorse
									  where (Tris.risorse.tipologierisorse.Tipo == "C"
									  && (Tris.DataInizio == null || Tris.DataInizio == (DateTime?)Tdett.DataArrivo))
									  select new
									  {
										  Tris.swNuovoArrivo,
										  numeroospiti = Tris.NumeroOspiti
									  }
						};
				// First throws when no detail has this id.
				var r = v.First();

				int? nok = r.tipologie.Sum(s => s.numeroospiti);
				int? nok2 = r.risorse.Sum(s => s.numeroospiti);
				int? ncam = r.tipologie.Sum(s => s.quantita);
				// A null flag counts as not a new arrival.
				int? ncam2 = r.risorse.Where(x => (x.swNuovoArrivo ?? false) == false).Count();
				totalecamere = ncam.ToInt() + ncam2.ToInt();
				totaleospiti = nok.ToInt() + nok2.ToInt();
			}
		}

		/// <summary>
		/// Charges are added in package day order, and day 1 falls on arrival. Type "A" charges
		/// starting on or after departure are skipped, while other charges may start on the
		/// departure day.
		/// </summary>
		private void SviluppoPacchetto(Model.Pacchetti pacchettocorrente, Libreria.Model.prenotazionidettaglio itemdettaglio, Libreria.Model.ctrhoteltipologie tipologiacontrattuale, Libreria.Model.ctrhotelstagioni stagione)
		{
			foreach (Model.Pacchettiaddebiti itempa in pacchettocorrente.ListaAddebiti.OrderBy(x => x.Giorno))
			{
				bool swok = true;
				DateTime datainizio = itemdettaglio.DataArrivo.AddDays(itempa.Giorno - 1);
				if (itempa.Servizio.htlTipoServizio == "A" && datainizio >= itemdettaglio.DataPartenza) swok = false;
				if (itempa.Servizio.htlTipoServizio != "A" && datainizio > itemdettaglio.DataPartenza) swok = false;
				if (swok)
				{
					Libreria.Model.prenotazioniaddebiti itemprenotazione = new Libreria.Model.prenotazioniaddebiti
					{
						DataInizio = datainizio,
						IdServizio = itempa.IdServizio,
						IdReparto = itempa.IdReparto,
						Periodicita = itempa.Periodicita == null ? (Byte?)null : (Byte)itempa.Periodicita,
						Quantita = itempa.Quantita,
						TipoAddebito = itempa.TipoAddebito,
						Addebito = itempa.Addebito
					};
					if (!itempa.Durata.IsNullOrZero())
					{
						// Durata 3 starting on the 10th ends on the 12th. For type "A", an end on
						// the night before departure leaves DataFine unset.
						DateTime fine = datainizio.AddDays(itempa.Durata.Value - 1);
						if (itempa.Servizio.htlTipoServizio != "A" || fine != itemdettaglio.DataPartenza.AddDays(-1)) itemprenotazione.DataFine = fine;
					}
					itemdettaglio.prenotazioniaddebiti.Add(itemprenotazione);
					// A package value wins. Otherwise the contract price or the season charge is
					// used, and if neither matches, Valore is not set here.
					if (!itempa.Valore.IsNullOrZero())
					{
						itemprenotazione.Valore = itempa.Valore.ToDecimal();
					}
					else
					{
						if (itempa.Servizio.htlTipoServizio == "A")
						{
							var itemserv = tipologiacontrattuale.ctrhotelprezzi.FirstOrDefault(x => x.IdServizi == itempa.IdServizio);
							if (itemserv != null)
							{
								// Bed count is clamped to 1..4 to read Prezzo1..Prezzo4 by
								// reflection, so 6 beds reads Prezzo4. A null or zero price falls
								// back to Prezzo1.
								int numletti = tipologiacontrattuale.tipologierisorse.NumeroLetti.Value;
								if (numletti < 1) numletti = 1;
								if (numletti > 4) numletti = 4;
								string nomecampo = "Prezzo" + numletti.ToString("0");
								decimal? valore = (decimal?)(itemserv.GetType().GetProperty(nomecampo).GetValue(itemserv));
								if (!valore.IsNullOrZero()) itemprenotazione.Valore = valore.ToDecimal();
								else itemprenotazione.Valore = itemserv.Prezzo1.ToDecimal();
							}
						}
						else
						{
							var itemserv = stagione.ctrhoteladdebiti.FirstOrDefault(x => x.IdServizi == itempa.IdServizio);
							if (itemserv != null) itemprenotazione.Valore = itemserv.Valore.ToDecimal();
						}
					}
				}
			}
		}

		internal int GetCliforContratto(int idctrhotel)
		{
			int cli = 0;
			using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
			{
				var item = context.clifor.FirstOrDefault(x => x.htlIdCtrHotel == idctrhotel);
				// Returns 0 when no customer matches.
				if (item != null) cli = item.Id;
			}
			return cli;
		}

		internal int AssegnaProgressivo()
		{
			// If 40 is already used and 41 and 42 are too, the result is 43, which is stored back
			// as the counter.
			int progressivo = Libreria.Varie.GetNumerazione("PRENOT", 0, 0, 0, 0, "", true);
			using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
			{
				var esiste = context.prenotazioni;
				if (esiste.FirstOrDefault(x => x.Progressivo == progressivo) != null)
				{
					var lista = new System.Collections.ObjectModel.ObservableCollection<Libreria.Model.prenotazioni>(context.prenotazioni.Where(x => x.Progressivo > progressivo).OrderBy(o => o.Progressivo));
					int num = progressivo;
					progressivo = num + 1;
					while (lista.FirstOrDefault(x => x.Progressivo == progressivo) != null)
					{
						num = progressivo;
						progressivo = num + 1;
					}
					Libreria.Varie.PutNumerazione("PRENOT", 0, 0, 0, 0, "", progressivo);
				}
			}
			return progressivo;
		}
	}
}
