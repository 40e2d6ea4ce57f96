using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Diagnostics.CodeAnalysis;
using System.Linq;
using DatiStatistici.Model;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using Libreria.DataAccess;
using DatiStatistici.VVModel;
using Libreria.Model.StoredProcedureModel;
using DatiStatistici.Common.Model;
using Microsoft.EntityFrameworkCore;

namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {

		/// <summary>
		/// Builds one row per job category, contract and level with last year's payable pay totals,
		/// plus rows for staff with disabilities. Returns an empty collection when no employee
		/// qualifies.
		/// </summary>
		internal ObservableCollection<DatiBiennali27> CaricaDatiBiennaliRetribuzioneIniziale(DatiStatisticiVVM model)
		{
			ObservableCollection<DatiBiennali27> models = new ObservableCollection<DatiBiennali27>();
			// Cut-off is 1 January of AnnoCorrente; with AnnoCorrente 2024, staff hired before
			// 1/1/2024 and not dismissed before it are counted.
			var datainizioannoprec = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 1, 1);
			var annoprec = model.DatiStatisticiCorrente.AnnoCorrente - 1;
			var datistatistici = model.DatiStatisticiCorrente;

			using (var db = new LibreriaDBContext())
			{
				// Every variant and payslip of every employment is loaded, so the default timeout
				// may be too short.
				db.Database.SetCommandTimeout(500);

				// Someone dismissed exactly on the cut-off date is still counted.
				var ll = from rapporto in db.rapportilavoro
						  where rapporto.IdAzienda == model.DatiStatisticiCorrente.Azienda.Id && rapporto.DataAssunzione < datainizioannoprec && (rapporto.DataLicenziamento == null || rapporto.DataLicenziamento >= datainizioannoprec)
						  select new
						  {
							  Anagrafica = rapporto.anagrafica,
							  Attivita = from attivita in rapporto.rapportilavorovarianti
										 select new
										 {
											 attivita.Decorrenza,
											 Livello = attivita.livelli.Codice,
											 Qualifica = attivita.qualifiche.QualificaAssicurativa,
											 Contratto = attivita.contratti.CodiceCNEL,
											 Cedolini = from cedolini in attivita.cedolini
														where cedolini.cedolinitipi.MeseCompetenza / 100 == model.DatiStatisticiCorrente.AnnoCorrente - 1
														select new { Cedolino = cedolini, Piede = cedolini.cedolinipiede }
										 }
						  };
				foreach (var item in ll)
				{
					// Grouping uses the variant in force at the cut-off, the latest one starting
					// before it. Employments with none are skipped.
					var ultimaattivita = item.Attivita.Where(x => x.Decorrenza < datainizioannoprec).OrderByDescending(o => o.Decorrenza).FirstOrDefault();
					if (ultimaattivita != null)
					{
						var qualifica = string.Empty;
						// Codes not listed leave the category empty, so that employee is skipped
						// below.
						switch (ultimaattivita.Qualifica)
						{
							case "3":
							case "9":
								qualifica = "D";
								break;
							case "5":
								qualifica = "A";
								break;
							case "1":
							case "O":
							case "W":
								qualifica = "O";
								break;
							case "2":
							case "Y":
							case "R":
								qualifica = "I";
								break;
							case "Q":
								qualifica = "Q";
								break;
						}
						if (!string.IsNullOrEmpty(qualifica) && ultimaattivita.Livello != null)
						{
							// Rows are keyed by category, contract and level.
							var modelall = models.FirstOrDefault(a => a.Qualifica == qualifica && a.Contratto == LeggiContratto(ultimaattivita.Contratto) && a.Livello == ultimaattivita.Livello);
							if (modelall == null)
							{
								modelall = new DatiBiennali27();
								modelall.CCNL = ultimaattivita.Contratto;
								modelall.Contratto = LeggiContratto(modelall.CCNL);
								modelall.Qualifica = qualifica;
								modelall.Livello = ultimaattivita.Livello;
								models.Add(modelall);
							}

							// Payslips from every variant are summed, but all go into the one row
							// chosen from the variant at the cut-off.
							foreach (var attivita in item.Attivita)
							{
								foreach (var cedolino in attivita.Cedolini)
								{
									// Throws if a payslip has no footer row.
									modelall.MonteAnnuoMF += FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
									if (item.Anagrafica.Sesso == "F") modelall.MonteAnnuoF += FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
								}
							}

							// The same pay is added a second time, to a row matched only on
							// contract and level.
							if (item.Anagrafica.swInabile.GetValueOrDefault())
							{
								//inabile
								modelall = models.FirstOrDefault(a => a.Contratto == LeggiContratto(ultimaattivita.Contratto) && a.Livello == ultimaattivita.Livello);
								if (modelall == null)
								{
									modelall = new DatiBiennali27();
									modelall.CCNL = ultimaattivita.Contratto;
									modelall.Contratto = LeggiContratto(modelall.CCNL);
									modelall.Disabile = 1;
									modelall.Livello = ultimaattivita.Livello;
									models.Add(modelall);
								}

								foreach (var attivita in item.Attivita)
								{
									foreach (var cedolino in attivita.Cedolini)
									{
										modelall.MonteAnnuoMF += FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
										if (item.Anagrafica.Sesso == "F") modelall.MonteAnnuoF += FunzioniNumeriche.ToDecimal(cedolino.Piede.First().ImponibilprineVane);
									}
								}
							}
						}
					}
				}
			}

			return models;
		}

	}
}
