using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Libreria;
using Libreria.DataContext;
using Libreria.Formulario.Helpers;
using Libreria.Model;
using MsgBox;
using RapportiLavoro.Model;
using RapportiLavoro.ViewModel;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
	    
		#region STAMPEELENCHI


		/// <summary>
		/// Ritorna la lista dei dipendenti assunti nell'anno specificato
		/// </summary>
		/// <param name="idazienda"></param>
		/// <param name="anno"></param>
		/// <param name="FiltroAttivita"></param>
		/// <param name="TipoOrdinamento"></param>
		/// <param name="swDecrescenteElenchi"></param>
		/// <returns></returns>
		public ObservableCollection<DatoAssunti> GetDatiStampaAssuntiAnno(int idazienda, int anno, AziendaAttivita FiltroAttivita, string TipoOrdinamento, bool swDecrescenteElenchi)
		{
			// The year runs from 1 January to 31 December of anno. For anno 2023, a contract hired
			// in 2020 and ended on 10 March 2023 is included, and one hired in 2024 is not.
			var biz = new {idazienda=idazienda,inizioanno = new DateTime(anno, 1, 1), fineanno = new DateTime(anno, 12, 31)};
			ObservableCollection<DatoAssunti> ObsDatiAssunti = new ObservableCollection<DatoAssunti>();

			DateTime? delDT;
			using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
			{
				// A contract qualifies if it started by the end of the year and either has no end
				// date or ended on or after 1 January. Variants are limited in the same way, so
				// only those still open on 1 January or later are loaded.
				var lstRlv = 
					from rapportilavoro in BRIRAFEN.rapportilavoro
					join anagrafica in BRIRAFEN.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
					where 
					(rapportilavoro.IdAzienda == biz.idazienda &&
                     rapportilavoro.DataAssunzione <= biz.fineanno &&
					 (rapportilavoro.DataLicenziamento == null || rapportilavoro.DataLicenziamento >= biz.inizioanno))
					select new
					{
						DataAssunzione = rapportilavoro.DataAssunzione,
						DataLicenziamento=rapportilavoro.DataLicenziamento,
						DataTerminePrevista=rapportilavoro.DataTerminePrevista,
						rapportilavoro.ProgressivoAssunzione,
						rapportilavorovarianti = 
							from rapportilavorovarianti in rapportilavoro.rapportilavorovarianti
							join qualifiche in BRIRAFEN.qualifiche on rapportilavorovarianti.IdQualifica equals qualifiche.Id
							where (rapportilavorovarianti.DataFine == null || rapportilavorovarianti.DataFine >= biz.inizioanno)
							select new
							{
								Decorrenza=rapportilavorovarianti.Decorrenza,
								DataFine=rapportilavorovarianti.DataFine,
								IdAziendeAttivita=rapportilavorovarianti.IdAziendeAttivita,
								Mansioni=rapportilavorovarianti.Mansioni,
							    // se non trovo il livello per colpa di incongruenze dei dati non mi freghi la stampa, quindi uso FirstOrDefault invece di First
								livelli=BRIRAFEN.livelli.Where(x => x.Id == rapportilavorovarianti.IdLivello).FirstOrDefault(),
								qualifiche=qualifiche
							},
                        anagrafica = new
                        {
                            Cognome = anagrafica.Cognome,
                            Nome = anagrafica.Nome,
                            Sesso = anagrafica.Sesso
                        }
					};
				
				
				// The query runs once here, while the context is still open. The loop below then
				// works on the materialized rows.
				var varArray = lstRlv.ToList();
			
				foreach (var recordrlv in varArray)
				{
					// Contracts with no variant open in the year are left out of the list
					// completely.
					if (recordrlv.rapportilavorovarianti != null && recordrlv.rapportilavorovarianti.Count() != 0)
					{  // elabora la stampa
		            
						// ognuno ha un array di rapportilavorovarianti in un array di mansioni
						delDT = null;

                        // Determina quale delle varianti considerare come principale per questo rapportilavoro.
                        // Logica di selezione in ordine di preferenza:
                        // 1. Variante con DataFine >= 1? gennaio e senza DataFine (attualmente attiva)
                        // 2. Variante con DataFine >= 1? gennaio, pi? recente per data di decorrenza
                        var varianteSequenza = recordrlv.rapportilavorovarianti.OrderBy(x => x.Decorrenza);
                        // Variants are ordered by start date, so this picks the one that started
                        // most recently.
                        var variantePrincipale = varianteSequenza.Last();

                        // If the latest variant has already ended, an earlier variant with no end
                        // date is preferred. For example, variants starting in 2019 with no end
                        // and in 2022 ending in 2023 give the 2019 one.
                        if (recordrlv.rapportilavorovarianti.Count() > 0 && variantePrincipale.DataFine != null)
                        {
                            // PRIMA variante di assunzione anno x con tutti livelli e qualifiche, compresa quella finale
                            // prendo l'ultima che non ha una data di fine
                            var varWhereWtfined = varianteSequenza.Where(z => z.DataFine == null).LastOrDefault();

                            if (varWhereWtfined != null)
                                variantePrincipale = varWhereWtfined;
                        }
						// The activity filter checks only the chosen variant. A contract whose
						// other variants belong to the filtered activity is still left out if the
						// chosen variant does not.
						if ((FiltroAttivita == null || variantePrincipale.IdAziendeAttivita == FiltroAttivita.Id) && (variantePrincipale.DataFine == null || variantePrincipale.DataFine >= biz.inizioanno) && variantePrincipale.Decorrenza != delDT)
	                    {
		                    delDT = variantePrincipale.Decorrenza;
							DatoAssunti mickey = new DatoAssunti();
							// The name is shown as surname then first name, and sorting option "A"
							// orders by this text.
							mickey.RagionprineVane = recordrlv.anagrafica.Cognome + " " + recordrlv.anagrafica.Nome;
                            mickey.Sesso = recordrlv.anagrafica.Sesso;
							mickey.DataAssunzione = recordrlv.DataAssunzione;
							mickey.DataLicenziamento = recordrlv.DataLicenziamento;
							mickey.DataTerminePrevista = recordrlv.DataTerminePrevista;
                            // The level can be missing when the data is inconsistent. In that case
                            // Livello stays unset and the row is still printed.
                            if (variantePrincipale.livelli != null)
                                mickey.Livello = variantePrincipale.livelli.Codice + " " + variantePrincipale.livelli.Descrizione;
                            // The qualification comes from an inner join, so it is always present
                            // for every loaded variant.
                            mickey.Qualifica = variantePrincipale.qualifiche.Codice + " " + variantePrincipale.qualifiche.Descrizione;
                            mickey.Mansioni = variantePrincipale.Mansioni;
                            mickey.ProgressivoAssunzione = recordrlv.ProgressivoAssunzione;
							ObsDatiAssunti.Add(mickey);
                        }
                    }
	            }
	        }
            
			var lstDatiStampa = new ObservableCollection<DatoAssunti>();
			// per ordine di progressivo assunzione o in base alle selezioni
			switch (TipoOrdinamento)
			{
				// OrderBy and OrderByDescending are stable, so rows with equal keys keep the order
				// in which they were loaded.
				case "A":
					if (swDecrescenteElenchi)
						lstDatiStampa = new ObservableCollection<DatoAssunti>(ObsDatiAssunti.OrderByDescending(x => x.RagionprineVane));
					else
						lstDatiStampa = new ObservableCollection<DatoAssunti>(ObsDatiAssunti.OrderBy(x => x.RagionprineVane));
					break;
				// Contracts that share a hire date keep their load order relative to each other.
				case "D":
					if (swDecrescenteElenchi)
						lstDatiStampa = new ObservableCollection<DatoAssunti>(ObsDatiAssunti.OrderByDescending(x => x.DataAssunzione));
					else
						lstDatiStampa = new ObservableCollection<DatoAssunti>(ObsDatiAssunti.OrderBy(x => x.DataAssunzione));
					break;
				case "P":
					if (swDecrescenteElenchi)
						lstDatiStampa = new ObservableCollection<DatoAssunti>(ObsDatiAssunti.OrderByDescending(x => x.ProgressivoAssunzione));
					else
						lstDatiStampa = new ObservableCollection<DatoAssunti>(ObsDatiAssunti.OrderBy(x => x.ProgressivoAssunzione));
					break;
				default:
					break;
			}

			return lstDatiStampa;
		}

		
		#endregion

		
    }
}
