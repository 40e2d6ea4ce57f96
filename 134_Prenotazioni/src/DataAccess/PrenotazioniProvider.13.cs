/*
 * Loads cancellation policies with their periods and methods, the cancellation methods on their
 * own, and a booking's cash rows with calculation type "W" from LibreriaDBContext. Each row is
 * transferred into a new Prenotazioni.Model object through GestioneDB.CopiaProprieta. Each loader
 * opens and disposes its own context before returning an ObservableCollection. CalcolaPreventivo
 * totals CalcolaPrezzo once per day of a date range, and its shorter overload leaves out
 * supplement and discount.
 */
using Libreria.DataContext;
using Prenotazioni.Model;
using System;
using System.Linq;
using LibreriaHotel.Model;
using System.Collections.ObjectModel;
using Libreria;
using Newtonsoft.Json.Linq;
using System.Windows.Media.Media3D;
using System.Windows;
using LibreriaStampe;
using LibreriaModelStampe;
using Planning.Model;
using Libreria.Model;
using static Libreria.GestioneDB;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        internal ObservableCollection<Prenotazioni.Model.Cancellationpolicy> GetPolitiche()
        {
            ObservableCollection<Model.Cancellationpolicy> listapolitiche = new ObservableCollection<Model.Cancellationpolicy>();

            // The list always begins with an entry whose Descrizione is empty, ahead of the
            // policies sorted by description.
            listapolitiche.Add(new Model.Cancellationpolicy() { Descrizione = "" });


            using (LibreriaDBContext Brirafen = new LibreriaDBContext())
            {
                var lista = from tcp in Brirafen.cancellationpolicy
                            orderby tcp.Descrizione
                            select new
                            {
                                // Periods and their methods are nested inside the projection so
                                // one query loads each policy with all of bridator data before the
                                // context is disposed.
                                cancellationpolicy = tcp,
                                cancellationpolicyperiodi = Brirafen.cancellationpolicyperiodi
                                    .Where(z => z.IdCancellationPolicy == tcp.Id)
                                    .OrderByDescending(Tcpp => Tcpp.GiorniAnticipo)
                                    .Select(Tcpp => new { cancellationpolicyperiodi = Tcpp, cancellationpolicymetodi = Brirafen.cancellationpolicymetodi.Where(z => z.Id == Tcpp.IdCancellationPolicyMetodi).ToList() })
                                    .ToList()
                            };

                // Enumerating the query here runs it while the context is still open, and the
                // nested ToList calls load each policy's periods and methods in the same pass.
                foreach (var tp in lista)
                {
                    Model.Cancellationpolicy Cp = new Model.Cancellationpolicy();
                    GestioneDB.CopiaProprieta(tp.cancellationpolicy, Cp);
                    Cp.Id = tp.cancellationpolicy.Id;

                    // Periods arrive sorted by GiorniAnticipo from highest to lowest and are added
                    // to ListaPeriodi in that order.
                    foreach (var tcpp in tp.cancellationpolicyperiodi)
                    {
                        Model.Cancellationpolicyperiodi cpp = new Model.Cancellationpolicyperiodi();
                        GestioneDB.CopiaProprieta(tcpp.cancellationpolicyperiodi, cpp);
                        cpp.Metodo = new Model.Cancellationpolicymetodi();

                        // Each period must point to an existing method through
                        // IdCancellationPolicyMetodi; if no row matches, First throws and the
                        // whole load fails.
                        GestioneDB.CopiaProprieta(tcpp.cancellationpolicymetodi.First(), cpp.Metodo);

                        Cp.ListaPeriodi.Add(cpp);
                    }
                    listapolitiche.Add(Cp);
                }
            }
            return listapolitiche;

        }





        internal ObservableCollection<Prenotazioni.Model.Cancellationpolicymetodi> GetMetodiCancellazione()
        {
            ObservableCollection<Model.Cancellationpolicymetodi> listametodicancellazione = new ObservableCollection<Model.Cancellationpolicymetodi>();

            using (LibreriaDBContext Brirafen = new LibreriaDBContext())
            {
                // Unlike GetPolitiche, no empty leading entry is added, so the result holds only
                // the stored methods sorted by description.
                foreach (var tm in Brirafen.cancellationpolicymetodi.OrderBy(o => o.Descrizione))
                {
                    Model.Cancellationpolicymetodi cm = new Model.Cancellationpolicymetodi();
                    GestioneDB.CopiaProprieta(tm, cm);
                    listametodicancellazione.Add(cm);
                }
            }

            return listametodicancellazione;

        }


        internal ObservableCollection<Prenotazioni.Model.Cassa> CaricaPenali(int idprenotazione)
        {
            ObservableCollection<Model.Cassa> listacassa = new ObservableCollection<Model.Cassa>();

            using (LibreriaDBContext Brirafen = new LibreriaDBContext())
            {
                // Only rows of this booking with TipoCalcolo "W" are returned, oldest
                // DataDocumento first.
                foreach (var tc in Brirafen.cassa.Where(x => x.IdPrenotazioni == idprenotazione && x.TipoCalcolo == "W").OrderBy(o => o.DataDocumento))
                {
                    Model.Cassa cs = new Model.Cassa();
                    GestioneDB.CopiaProprieta(tc, cs);
                    listacassa.Add(cs);
                }
            }

            return listacassa;
        }
		/// <summary>
		/// CalcolaPreventivo del valore del soggiorno
		/// </summary>
		internal decimal? CalcolaPreventivo(LibreriaHotel.Model.Obvitix datigeneralihotel, DateTime dataInizioPreventivi, DateTime dataFinePreventivi, int idlistino, int idtipologia, int idarrangiamento, int adulti, int infanti, int bambini, int ragazzi)
		{

			// Forwards to the full overload with no supplement, no discount and the room-only
			// discount flag set to false.
			return CalcolaPreventivo(datigeneralihotel, dataInizioPreventivi, dataFinePreventivi, idlistino, idtipologia, idarrangiamento, adulti, infanti, bambini, ragazzi, null, null, false);
		}
		internal decimal? CalcolaPreventivo(LibreriaHotel.Model.Obvitix datigeneralihotel, DateTime dataInizioPreventivi, DateTime dataFinePreventivi, int idlistino, int idtipologia, int idarrangiamento, int adulti, int infanti, int bambini, int ragazzi, decimal? supplemento, decimal? sconto, bool swscontosolocamera)
		{
			decimal? preventivo = 0;


			// The range is half-open: a start and an end three days later give three CalcolaPrezzo
			// calls, for the start day and the next two, while the end day itself is not priced;
			// an end on or before the start returns 0.
			for (DateTime dt = dataInizioPreventivi; dt < dataFinePreventivi; dt = dt.AddDays(1))
			{
				decimal? pp = CalcolaPrezzo(datigeneralihotel, dt, idlistino, idtipologia, idarrangiamento, adulti, infanti, bambini, ragazzi, supplemento, sconto, swscontosolocamera);
				// Lifted decimal? addition means one null price makes the total null for the rest
				// of the loop, so the method then returns null.
				preventivo = preventivo + pp;
			}
			return preventivo;

		}





    }
}
