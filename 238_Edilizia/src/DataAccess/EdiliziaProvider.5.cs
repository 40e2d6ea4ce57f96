using Libreria.Configurazioni;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Linq;
using System.Windows;
using LibreriaPaghe.DataAccess;
using LibreriaPaghe.Model;
using Microsoft.Win32;

namespace Edilizia.DataAccess
{
	public partial class EdiliziaProvider
	{

		private decimal OreGiornaliere(int idrapportilavorovarianti, DateTime giorno)
		{
			using (LibreriaDBContext rl2 = new LibreriaDBContext())
			{
				// The query has no filter on idrapportilavorovarianti, so First() returns
				// whichever joined row comes first; it throws if the join yields no rows.
				var variante = (from rapportilavorovarianti in rl2.rapportilavorovarianti
								join rapportilavoro in rl2.rapportilavoro on rapportilavorovarianti.IdRapportoLavoro equals rapportilavoro.Id
								join contratti in rl2.contratti on rapportilavorovarianti.IdContratto equals contratti.Id
								select new
								{
									rapportilavorovarianti.GiornoRiposo,
									rapportilavorovarianti.OrePartTime,
									rapportilavorovarianti.OreSettimanali,
									OreSettimanaliContratto = contratti.OreSettimanali,
									rapportilavorovarianti.TipoOrarioSettimanale,
									rapportilavorovarianti.OreLunedi,
									rapportilavorovarianti.OreMartedi,
									rapportilavorovarianti.OreMercoledi,
									rapportilavorovarianti.OreGiovedi,
									rapportilavorovarianti.OreVenerdi,
									rapportilavorovarianti.OreSabato,
									rapportilavorovarianti.OreDomenica
								}).First();

				decimal ore = 0;
				int giornoriposo = 0;
				if (variante.GiornoRiposo.HasValue) giornoriposo = variante.GiornoRiposo.Value;

				// Hours come from the first non-null, non-zero source: part-time, then the
				// variant's weekly hours, then the contract's weekly hours (which throws if also
				// null).
				decimal oralavoro = 0;
				if (variante.OrePartTime != null && variante.OrePartTime != 0) oralavoro = variante.OrePartTime.Value;
				else
				{
					if (variante.OreSettimanali != null && variante.OreSettimanali != 0) oralavoro = variante.OreSettimanali.Value;
					else oralavoro = variante.OreSettimanaliContratto.Value;
				}

				string orario = variante.TipoOrarioSettimanale;

				switch (orario)
				{
					case "5":
						// Weekly hours spread over Monday to Friday, e.g. 40 / 5 = 8.00; weekends
						// give 0.
						ore = decimal.Round(oralavoro / 5, 2);
						if (giorno.DayOfWeek == DayOfWeek.Sunday || giorno.DayOfWeek == DayOfWeek.Saturday)
						{
							ore = 0;
						}
						break;
					case "6":
						ore = decimal.Round(oralavoro / 6, 2);
						// Compares against DayOfWeek numbering, where Sunday is 0, so a stored
						// rest day of 0 means Sunday.
						if ((int)giorno.DayOfWeek == giornoriposo)
						{
							ore = 0;
						}
						break;

					case "A":
						var giorno1 = InfoGlobali.GiornoSettimana(giorno);
						// Builds a property name such as "OreLunedi" from the weekday name,
						// dropping the accent so it matches the anonymous type's members.
						var prop = "Ore" + giorno1;
						prop = prop.Replace("ì", "i");
						if (variante.GetType().GetProperty(prop).GetValue(variante, null) != null) ore = (decimal)variante.GetType().GetProperty(prop).GetValue(variante, null);
						// A stored value of 99 is treated as no hours for that day.
						if (ore == 99) ore = 0;
						break;
				}

				return ore;
			}
		}

		private decimal todecimal(decimal? valore)
		{
			return valore.HasValue ? valore.Value : 0;
		}



		internal int? GetIdCassaCorrente(int idattivita)
        {
			using (LibreriaDBContext rl = new LibreriaDBContext())
			{
				try
				{
					// When nothing matches, FirstOrDefault on an int gives 0, not null.
					int? id = (from aziendeattivitaenti in rl.aziendeattivitaenti
							   join aziendeenti in rl.aziendeenti on aziendeattivitaenti.IdAziendeEnti equals aziendeenti.Id
							   where aziendeenti.TipoEnte == (int)TipiEnti.Casse && aziendeattivitaenti.IdAttivita == idattivita
							   select aziendeenti.Id).FirstOrDefault();
					return id;
				}
				catch (NullReferenceException)
				{
					int? id = null;
					return id; 
				}
				
			}
		}
	}
}
