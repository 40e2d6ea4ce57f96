using System.Linq;
using System.Collections.ObjectModel;
using System;
using System.Collections.Generic;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Main;
using CalcoliMensili.Model;
using DLBase.DataAccess;
using LibreriaPaghe;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using ConsolidamentoCedolini.Funzioni;
using Main.ApplicaVariazioni;
using System.Data.SqlClient;
using System.Data;
using Main.ImportExportHoursTF;
using ApplicaConsolidamento;
using ApplicaConsolidamento.Funzioni;

namespace CalcoliMensili.DataAccess
{
	public partial class CalcoliMensiliProvider
	{

		
		internal bool ControlloAziendeTesoreria(int idazienda)
		{

			bool swtesoreria = false;
			using (LibreriaDBContext datacontext = new LibreriaDBContext())
			{			
				// One company row with the flag set is enough. A null flag counts as false, and no
				// rows gives false.
				foreach (aziendeenti itemazienda in datacontext.aziendeenti.Where(z => z.IdAziende == idazienda))
				{
					if (itemazienda.swTfrTesoreria.HasValue && itemazienda.swTfrTesoreria.Value == true)
					{
						swtesoreria = true;
						break;
					}
				}
			}
			return swtesoreria;

		}
		public bool ControlloTributiCancella(int idazienda, int mese, int anno)
		{
			bool swcancellabile = true;

			using (LibreriaDBContext datacontext = new LibreriaDBContext())
			{

				// With no entries for the month, the result stays deletable.
				foreach (tributi itemtributo in datacontext.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe").Where(z => z.IdAzienda == idazienda && z.Mese == mese && z.Anno == anno))
				{
					foreach (tributiutilizzo itemutilizzo in itemtributo.tributiutilizzo)
					{
						if (itemutilizzo.deleghe != null)
						{
							// A usage blocks deletion only when bridator delega falls in a later period
							// than the entry's month. For example, an entry for 12/2023 used in a
							// delega for 1/2024 makes the month non-deletable. Usages with no
							// delega are ignored.
							if (itemutilizzo.deleghe.Anno > anno || (itemutilizzo.deleghe.Anno == anno && itemutilizzo.deleghe.Mese > mese))
							{
								swcancellabile = false;
								break;
							}

						}
					}
					if (!swcancellabile) break;
				}
			}
			return swcancellabile;
		}


		public bool ControlloTributiBlocco(int idazienda, int mese, int anno)
		{
			bool swinvio = true;
			using (LibreriaDBContext datacontext = new LibreriaDBContext())
			{
				// Sending is blocked only by entries with Provenienza "P" and a Tipo other than
				// "IN" whose delega has swBlocco set.
				if (datacontext.tributiutilizzo.Include("tributi").Include("deleghe").Where(z => z.tributi.IdAzienda == idazienda && z.tributi.Mese == mese && z.tributi.Anno == anno && z.tributi.Provenienza == "P" && z.tributi.Tipo != "IN" && z.deleghe.swBlocco == true).FirstOrDefault() != null) swinvio = false;
			}
			return swinvio;


		}
		public bool ControlloCreditiResidui(int idazienda, int mese, int anno)
		{
			bool swprosegui = true;

			using (LibreriaDBContext datacontext = new LibreriaDBContext())
			{

				// Residual credits are checked only when a delega for this month still has a
				// positive Saldo. Otherwise the month passes.
				if (datacontext.deleghe.Where(z => z.IdAzienda == idazienda && z.Mese == mese && z.Anno == anno && z.Saldo > 0).Count() != 0)
				{
					foreach (tributi itemtributo in datacontext.tributi.Include("tributiutilizzo").Where(z => z.IdAzienda == idazienda && z.Mese == mese && z.Anno == anno && z.TipoImporto.StartsWith("C")))
					{
						// Each credit entry (TipoImporto starting with "C") must be fully covered
						// by bridator usages. For example, Importo 500 with usages 200 and 250 (sum
						// 450) stops processing. An empty usage list sums to zero, so a credit
						// that was never used also fails.
						if (null == itemtributo.tributiutilizzo || itemtributo.tributiutilizzo.Sum(s => s.Importo) < itemtributo.Importo) swprosegui = false;
					}
				}
			}
			return swprosegui;


		}


		void CancellaUtilizzoPrecedente(tributiutilizzo itemutilizzo)
		{
			using (LibreriaDBContext dbtest = new LibreriaDBContext())
			{
				itemutilizzo.IdUtilizzoProvenienza = null;
				GestioneDB.Salvadati(dbtest);
				tributiutilizzo utilizzoProvenienza = dbtest.tributiutilizzo.FirstOrDefault(x => x.IdUtilizzoProvenienza == itemutilizzo.Id);
				if (utilizzoProvenienza != null) dbtest.Remove(utilizzoProvenienza);
			}
		}

		public ObservableCollection<Presenzecodici> GetPresenzeCodice()
		{
			return GestioneDB.CaricaDati<Presenzecodici, presenzecodici>(new LibreriaDBContext());
		}
	}
}
