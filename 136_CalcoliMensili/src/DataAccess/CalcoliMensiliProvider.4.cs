using System.Collections.ObjectModel;
using CalcoliMensili.Model;
using Anagrafica = GestioneAnagrafica.Model.Anagrafica;
using LibreriaAnagrafica = Libreria.Model.anagrafica;
using LibreriaAutorizzazioneCig = Libreria.Model.autorizzazionicig;
using LibreriaDettagliAutorizzazioneCig = Libreria.Model.autorizzazionecigdettaglio;
using ObservableAutorizzazioneCig = CalcoliMensili.Model.Autorizzazionicig;
using ObservableDettagliAutorizzazioneCig = CalcoliMensili.Model.Autorizzazionecigdettaglio;
using LibreriaCedolinieventiCalcoli = Libreria.Model.cedolinieventicalcoli;
using Microsoft.EntityFrameworkCore;
using System.Linq;
using LibreriaCedolinieventi = Libreria.Model.cedolinieventi;
using LibreriaCedolini = Libreria.Model.cedolini;
using LibreriaCedolinipiede = Libreria.Model.cedolinipiede;
using ObservableCedolini = CalcoliMensili.Model.Cedolini;
using ObservableCedolinipiede = CalcoliMensili.Model.Cedolinipiede;
using ObservableCedolinitipi = CalcoliMensili.Model.Cedolinitipi;
using LibreriaCedolinitipi = Libreria.Model.cedolinitipi;
using LibreriaContratti = Libreria.Model.contratti;
using ObservableContratti = CalcoliMensili.Model.Contratti;
using LibreriaDataContext = Libreria.DataContext.LibreriaDBContext;
using LibreriaQualifiche = Libreria.Model.qualifiche;
using ObservableQualifiche = CalcoliMensili.Model.Qualifiche;
using ObservableRapportilavoro = CalcoliMensili.Model.Rapportilavoro;
using LibreriaRapportilavoro = Libreria.Model.rapportilavoro;
using ObservableRapportilavorovarianti = CalcoliMensili.Model.Rapportilavorovarianti;
using LibreriaRapportilavorovarianti = Libreria.Model.rapportilavorovarianti;
using System;
using GestioneAnagrafica.Model;
using static Libreria.FunzioniNumeriche;
using static Libreria.GestioneDB;
using static Libreria.GestioneFile;

namespace CalcoliMensili.DataAccess
{
	public partial class CalcoliMensiliProvider
	{
		/// <summary>
		/// Returns one observable authorisation per stored authorisation for the employer, year and
		/// month, each with bridator detail rows and linked payslip data. The result is an empty
		/// collection when none match.
		/// </summary>
		public ObservableCollection<ObservableAutorizzazioneCig> CaricaAutorizzazioniCig(int idaziendeenti, int anno, int mese)
		{
			ObservableCollection<ObservableAutorizzazioneCig> listautorizzazionicig = new ObservableCollection<ObservableAutorizzazioneCig>();
			using (LibreriaDataContext DNROC = new LibreriaDataContext())
			{
                var autorizzazionicig = (from autorizzazionicig
                                          in DNROC.autorizzazionicig
                                          where autorizzazionicig.IdAziendeEnti == idaziendeenti
                                                && autorizzazionicig.Anno == anno
                                                && autorizzazionicig.Mese == mese
                                          select new
                                          {
                                              autorizzazionicig,
                                              datidettaglio = (from autorizzazionecigdettaglio
                                          in autorizzazionicig.autorizzazionecigdettaglio
                                          join cedolinieventicalcoli in DNROC.cedolinieventicalcoli on autorizzazionecigdettaglio.IdCedoliniEventiCalcoli equals cedolinieventicalcoli.Id
                                          select new
                                          {
                                              autorizzazionecigdettaglio
                                              ,
                                              cedolinieventicalcoli
                                              ,
                                              cedolinieventi = cedolinieventicalcoli.cedolinieventi,
                                              cedolini = cedolinieventicalcoli.cedolini,
                                              cedolinitipi = cedolinieventicalcoli.cedolini.cedolinitipi,
                                              rapportilavorovarianti = cedolinieventicalcoli.cedolini.rapportilavorovarianti,
                                              qualifiche = cedolinieventicalcoli.cedolini.rapportilavorovarianti.qualifiche,
                                              rapportilavoro = cedolinieventicalcoli.cedolini.rapportilavorovarianti.rapportilavoro,
                                              anagrafica = cedolinieventicalcoli.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica,
                                              contratti = cedolinieventicalcoli.cedolini.rapportilavorovarianti.contratti,
                                              piede= cedolinieventicalcoli.cedolini.cedolinipiede,
                                          })
                                          }).AsNoTracking().AsSplitQuery().ToList();
                foreach (var x in autorizzazionicig)
                {
                    ObservableAutorizzazioneCig cig = new ObservableAutorizzazioneCig();
                    // Scalar fields are copied first. Assignments below then overwrite or add
                    // derived values.
                    CopiaProprieta(x.autorizzazionicig, cig);
                    cig.Autorizzazionecigdettaglio = new ObservableCollection<ObservableDettagliAutorizzazioneCig>();
                    foreach (var d in x.datidettaglio)
                    {
                        ObservableDettagliAutorizzazioneCig det = new ObservableDettagliAutorizzazioneCig();
                        CopiaProprieta(d.autorizzazionecigdettaglio, det);
                        // DataInizio and DataFine must be set on every linked calculation row;
                        // .Value throws on null.
                        det.DataInizio = d.cedolinieventicalcoli.DataInizio.Value;
                        det.DataFine = d.cedolinieventicalcoli.DataFine.Value;
                        // Every nested object is created before copying, so consumers never find a
                        // null sub-object even when source data is missing.
                        det.Cedolino = new Cedolini();
                        det.Cedolino.Variante = new Rapportilavorovarianti();
                        det.Cedolino.Qualifica = new Qualifiche();
                        det.Cedolino.Rapporto= new Rapportilavoro();
                        det.Cedolino.Anagrafica = new Anagrafica();
                        det.Cedolino.Contratto= new Contratti();
                        det.Cedolino.TipoCedolino = new Cedolinitipi();
                        det.Cedolino.Piede = new Cedolinipiede();

                        CopiaProprieta(d.cedolini, det.Cedolino);
                        CopiaProprieta(d.cedolinitipi, det.Cedolino.TipoCedolino);
                        // Only the first footer row of the payslip is copied. Without a footer,
                        // Piede stays the empty instance created above.
                        var piede = d.cedolini.cedolinipiede.FirstOrDefault();
                        if(piede!=null) CopiaProprieta(piede, det.Cedolino.Piede);
                        CopiaProprieta(d.rapportilavorovarianti, det.Cedolino.Variante);
                        CopiaProprieta(d.qualifiche, det.Cedolino.Qualifica);
                        CopiaProprieta(d.rapportilavoro, det.Cedolino.Rapporto);
                        CopiaProprieta(d.anagrafica, det.Cedolino.Anagrafica);
                        CopiaProprieta(d.contratti, det.Cedolino.Contratto);
                        // When the variant's weekly hours are null or zero, the contract's weekly
                        // hours are used instead. This needs a linked contract.
                        if(d.contratti!=null && IsNullOrZero((decimal?)d.rapportilavorovarianti.OreSettimanali)) det.Cedolino.Variante.OreSettimanali = d.contratti.OreSettimanali;
                        
                        det.Tipocig = d.cedolinieventi.SottoTipo;
                        det.swEscludi10 = d.cedolinieventi.swEscludi10;
                        // MeseCompetenza packs year and month as yyyymm, so 202403 gives Anno 2024
                        // and Mese 3.
                        det.Anno=((short)Math.Truncate(d.cedolinitipi.MeseCompetenza / 100d));
                        det.Mese=((byte)(d.cedolinitipi.MeseCompetenza % 100));
                        det.DifferenzeAccredito = d.cedolinieventicalcoli.DifferenzeAccredito;
                        det.OreIndennita=d.cedolinieventi.OreIndennita;
                        det.ImportoIndennita=d.cedolinieventicalcoli.ImportoIndennita;
                        det.RateiIndennita=d.cedolinieventi.RateiIndennita;
                        det.ImponibileIndennita=d.cedolinieventi.ImponibileIndennita;
                        // The detail is added before scaling, but the same instance is changed in
                        // place, so the list holds the scaled values.
                        cig.Autorizzazionecigdettaglio.Add(det);
                        // Scale only when paid hours exist and differ from Ore. Both sides are cut
                        // to whole hours first, so 30.5 against 30 counts as equal and nothing is
                        // scaled.
                        if (!IsNullOrZero(det.OreIndennita) && (int)det.Ore != (int)det.OreIndennita.Value)
                        {
                            //OrescaglioDifferenzeAccredito: viene proporzionato
                            if(!IsNullOrZero(det.DifferenzeAccredito))det.DifferenzeAccredito = (short)Math.Truncate((decimal)det.DifferenzeAccredito.Value / det.OreIndennita.Value * det.Ore);

                            // Amount is scaled by Ore / OreIndennita and rounded to cents. With
                            // 200 paid for 40 hours and Ore = 30, the result is 200 / 40 * 30 =
                            // 150.00.
                            det.ImportoIndennita = Math.Round(det.ImportoIndennita.Value / det.OreIndennita.Value * det.Ore, 2);
                            // Accruals are rescaled only for subsidy type "C"; other types keep
                            // the paid value.
                            if (det.Tipocig == "C" && !IsNullOrZero(det.RateiIndennita)) det.RateiIndennita = Math.Round(det.RateiIndennita.Value / det.OreIndennita.Value * det.Ore, 2);
                        }
                    }
                    listautorizzazionicig.Add(cig);
                }
            }
            return listautorizzazionicig;
        }
    }
}
