using Libreria;
using Presenze.Model;
using System.Collections.ObjectModel;
using Utility;
using System.Linq;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using System.Windows;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        public bool swForzaFoglioNuovo { get; set; }
        public bool swGestioneFoglioCancellaPresenzeCedolino { get; set; }

        public Dgpaghe DGpaghe = new();
		private ObservableCollection<Presenzecodici> LPresenzecodici = new();
		private ObservableCollection<Dipendenti> LDipendenti = new();
		public PresenzeProvider()
        {
			// Only the first settings row is kept; with no rows DGpaghe becomes null.
			DGpaghe = GestioneDB.CaricaDati<Dgpaghe, Libreria.Model.dgpaghe>(new Libreria.DataContext.LibreriaDBContext()).FirstOrDefault();
		}

		#region Leggi codici
		/// <summary>
		/// leggi codici
		/// </summary>
		private ObservableCollection<Presenzecodici> CaricaPresenzecodici()
        {
          LPresenzecodici = GestioneDB.CaricaDati<Presenzecodici, Libreria.Model.presenzecodici>(new Libreria.DataContext.LibreriaDBContext());
          return LPresenzecodici;
        }
		#endregion

		#region Dipendenti x gestione di rapporti con ore e giorni variati
		private ObservableCollection<Dipendenti> CaricaDipendenti(Int16 idazienda, DateTime datainiziomese, DateTime datafinemese)
		{
			// The same list instance is cleared and refilled on every call, so a list returned
			// earlier changes when this runs again.
			LDipendenti.Clear();
			using var DNROC = new Libreria.DataContext.LibreriaDBContext();
			// An employment relationship is included when it overlaps the month at any point:
			// hired on or before the last day and either never dismissed or dismissed on or after
			// the first day. Example: hired on the 20th of the previous month and dismissed on the
			// 3rd of this month is included.
			var changesToIterate = from rapportilavoro in DNROC.rapportilavoro
								   join anagrafica in DNROC.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
								   
								   where rapportilavoro.IdAzienda == idazienda &&
								         rapportilavoro.DataAssunzione <= datafinemese &&
								         (rapportilavoro.DataLicenziamento == null || rapportilavoro.DataLicenziamento >= datainiziomese )
								   select new Dipendenti()
								   {
									   IdRapporto = rapportilavoro.Id,
									   CodiceFiscale = rapportilavoro.anagrafica.CodiceFiscale,
									   Nome = rapportilavoro.anagrafica.RagionprineVane,
									   DataAssunzione = rapportilavoro.DataAssunzione,
									   DataLicenziamento = rapportilavoro.DataLicenziamento,
									   DataInizio = rapportilavoro.DataAssunzione > datainiziomese ? rapportilavoro.DataAssunzione : datainiziomese,
									   DataFine = rapportilavoro.DataLicenziamento!= null && rapportilavoro.DataLicenziamento < datafinemese ? (DateTime)rapportilavoro.DataLicenziamento : datafinemese,
									   Matricola = rapportilavoro.ProgressivoAssunzione,
									   IdentificativoPresenze = rapportilavoro.IdentificativoPresenze,
									   ProgressivoAssunzione = rapportilavoro.ProgressivoAssunzione,
									   TipoPresenze = rapportilavoro.TipoPresenze,
									   DipendentiVarianti = (from rapportilavorovarianti in DNROC.rapportilavorovarianti
															 where rapportilavorovarianti.IdRapportoLavoro == rapportilavoro.Id
															 select new DipendentiOreGiorno()
															 {
																 IdAziendeAttivita = rapportilavorovarianti.IdAziendeAttivita,
																 Decorrenza = rapportilavorovarianti.Decorrenza,
																 DataFine = rapportilavorovarianti.DataFine,
																 OrePartTime = rapportilavorovarianti.OrePartTime,
																 OreContrattuali = rapportilavorovarianti.OreContrattuali,
																 OreSettimanali = rapportilavorovarianti.OreSettimanali,
																 OreSettimanaliContratto = rapportilavorovarianti.contratti.OreSettimanali,
																 TipoOrarioSettimanale = rapportilavorovarianti.TipoOrarioSettimanale,
																 GiornoRiposo = rapportilavorovarianti.GiornoRiposo,
																 swFestivitaLavorative = rapportilavorovarianti.swFestivitaLavorative,
																 OreLunedi = rapportilavorovarianti.OreLunedi,
																 OreMartedi = rapportilavorovarianti.OreMartedi,
																 OreMercoledi = rapportilavorovarianti.OreMercoledi,
																 OreGiovedi = rapportilavorovarianti.OreGiovedi,
																 OreVenerdi = rapportilavorovarianti.OreVenerdi,
																 OreSabato = rapportilavorovarianti.OreSabato,
																 OreDomenica = rapportilavorovarianti.OreDomenica,
																 GiornoPatrono = rapportilavorovarianti.aziendeattivita.aziendesedi.GiornoPatrono,
                                                                 swEsclusione4Novembre = rapportilavorovarianti.contratti.swEsclusione4Novembre
															 }).ToList()
                                   };
            // Enumerating runs the query, and the variants subquery is materialised per employee
            // by bridator ToList.
            foreach (var riga in changesToIterate)
            {
                // Employees with no working-time variant are left out, since hours per weekday,
                // rest day and holiday rules come only from the variants.
                if (riga.DipendentiVarianti.Count() > 0)
                    LDipendenti.Add(riga);
            }
            return LDipendenti;
		}
		#endregion
	}
}
