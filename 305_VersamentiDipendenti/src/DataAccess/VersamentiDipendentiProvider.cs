/*
 * Reads company, withholding and payroll data through LibreriaDBContext and turns it into
 * collections for the payments screens. Each method opens its own context and disposes it before
 * returning, so callers only get in-memory lists or projected objects. CaricaDatiPHSE does most of
 * the work. For a given month it selects employment relationships that overlap the month and takes
 * the variant in force at month end. It then adds up level and personal pay elements into monthly
 * and annual pay, and adds net and gross amounts from that month's payslips.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Libreria.DataContext;
using Libreria.Model;
using VersamentiDipendenti.Model;

namespace VersamentiDipendenti.DataAccess
{
    public partial class VersamentiDipendentiProvider
	{ 
		/// <summary>
		/// Returns one Aziendeattivita for each activity row whose IdAziende equals the company's
		/// Id, or an empty collection when there are none.
		/// </summary>
		public ObservableCollection<Aziendeattivita> CaricaAttivita(GestioneAnagrafica.Model.Aziende azienda)
		{
			var listacomuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
			var listaattivita = new ObservableCollection<Aziendeattivita>();
			listaattivita.Clear();
			using (var context = new LibreriaDBContext())
			{
				var list = context.aziendeattivita.Where(z => z.IdAziende == azienda.Id);
				foreach (var item in list)
				{
					var elem = new Aziendeattivita();
					// Each row's properties are copied into a new Aziendeattivita, and that
					// instance is added instead of the row read from the context.
					Libreria.GestioneDB.CopiaProprieta(item, elem);
					listaattivita.Add(elem);
				}
			}

			return listaattivita;
		}

        /// <summary>
        /// Collects the Ids of withholding entities whose Codice or Descrizione contains ENPAIA,
        /// compared case-insensitively by upper-casing the column; the list is empty when nothing
        /// matches.
        /// </summary>
        internal List<int> CercaENPAIA()
        {
            List<int> list = new List<int>();
            using (var context = new LibreriaDBContext())
			{
                foreach (var item in context.ritenuteenti.Where(x=>x.Codice.ToUpper().Contains("ENPAIA")||x.Descrizione.ToUpper().Contains("ENPAIA")))
                    list.Add(item.Id);
			}

            return list;
        }

        /// <summary>
        /// Passes the activity, year and month straight to GetListaVersamenti and returns its
        /// result.
        /// </summary>
        public ObservableCollection<Model.VersamentiDipendenti> ListaVersamenti(int idattivitaazienda, int anno, int mese)
		{

			return GetListaVersamenti(idattivitaazienda, anno, mese);
		}

        internal ObservableCollection<TracciatoPHSE> CaricaDatiPHSE(int idAzienda, int annoCorrente, int meseCorrente)
        {
            // Encodes the period as yyyymm for comparison with the payslip MeseCompetenza, e.g.
            // 2023 and 7 give 202307.
            int annomese = annoCorrente * 100 + meseCorrente;
            var datinimese = new DateTime(annoCorrente, meseCorrente, 1);
            // Month end is the first of the next month minus one day, e.g. February 2024 gives 1
            // March minus one day, which is 29 February.
            var datfinmese = datinimese.AddMonths(1).AddDays(-1);
            var listatracciato = new ObservableCollection<TracciatoPHSE>();

            using (var context = new LibreriaDBContext())
            {
                // A relationship qualifies if hired on or before month end and either never
                // terminated or terminated on or after the first, so one overlapping day is
                // enough; variants and payslips are projected in the same query.
                var listaanagrafiche = from Trl in context.rapportilavoro
                                            join
                                            Tana in context.anagrafica on Trl.IdAnagrafica equals Tana.Id
                                            where Trl.IdAzienda == idAzienda && Trl.DataAssunzione <= datfinmese && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datinimese)
                                            select new
                                            {
                                                Trl.DataAssunzione,
                                                Tana.CodiceFiscale,
                                                Tana.RagionprineVane,
                                                Tana.ComuneLegale,
                                                varianti = (from TRlv in Trl.rapportilavorovarianti
                                                            select new
                                                            {
                                                                TRlv.Decorrenza,
                                                                TRlv.Mansioni,
                                                                Qualifica = TRlv.qualifiche.Codice,
                                                                Livello = TRlv.livelli.Codice,
                                                                valoripagapersonali = TRlv.valoripaga,
                                                                valoripagalivello = TRlv.livelli.valoripaga,
                                                                TipoPaghe = TRlv.aziendeattivita.TipoPaghe,
                                                                NumeroMensilita = TRlv.contratti.NumeroMensilita,
                                                                TRlv.OreSettimanali,
                                                                Nota = TRlv.Note,
                                                                Cedolini = (from Tced in TRlv.cedolini where Tced.cedolinitipi.MeseCompetenza == annomese select new
                                                                {
                                                                    Netto = Tced.cedolinipiede.FirstOrDefault().Netto,
                                                                    Lordo = Tced.cedolinipiede.FirstOrDefault().CompetenzeLorde,
                                                                })
                                                            })
                                            };

                // The query runs here; everything below works on the materialised list in memory.
                var datilista = listaanagrafiche.ToList();

                foreach (var dato in datilista)
                {
                    // Takes the variant with the latest Decorrenza not after month end, e.g.
                    // variants from January and June give January for March; variants that start
                    // later are ignored.
                    var varianti = dato.varianti.Where(x => x.Decorrenza <= datfinmese).OrderByDescending(o => o.Decorrenza).FirstOrDefault();
                    // Employees with no such variant, with one of these pay types, or with no
                    // level pay values get no row at all.
                    if (varianti != null && varianti.TipoPaghe != "P" && varianti.TipoPaghe != "D" && varianti.TipoPaghe != "T" &&
                        varianti.valoripagalivello != null)//escludo program, difusione o TD
                    {
                        TracciatoPHSE tracciato = new TracciatoPHSE();
                        tracciato.CodiceFiscale = dato.CodiceFiscale;
                        tracciato.Nominativo = dato.RagionprineVane;
                        tracciato.DataAssunzione = dato.DataAssunzione;
                        tracciato.ComuneResidenza = dato.ComuneLegale;

                        // The row is added before its amounts are filled in; the sums below update
                        // the same object, so the collection shows the totals.
                        listatracciato.Add(tracciato);

                        // Level pay values can hold several dated rows per element; each element
                        // contributes only bridator most recent value effective by month end.
                        var elenco = varianti.valoripagalivello.Select(x => x.IdElemento).Distinct();
                        foreach (int elemento in elenco)
                        {
                            var elementopaga = varianti.valoripagalivello.Where(x => x.IdElemento == elemento && x.Decorrenza <= datfinmese).OrderByDescending(o => o.Decorrenza).FirstOrDefault();
                            if (elementopaga == null)
                                continue;
                            // Only these ids feed MinimoTabellare and EDR, but every element,
                            // including unlisted ids, is added to Retribuzionemensile.
                            switch (elemento)
                                {
                                case 149:
                                case 150:
                                case 155:
                                    tracciato.MinimoTabellare = tracciato.MinimoTabellare + elementopaga.Valore;
                                    break;
                                case 151:
                                    tracciato.EDR = tracciato.EDR + elementopaga.Valore;
                                    break;
                            }
                            tracciato.Retribuzionemensile = tracciato.Retribuzionemensile + elementopaga.Valore;
                            }

                        // Unlike the level values, personal pay rows are summed without a date
                        // filter, so every row of the variant counts.
                        foreach (var paga in varianti.valoripagapersonali)
                        {

                            switch (paga.IdElemento)
                            {
                                case 35:
                                case 194:
                                    tracciato.Scatti = tracciato.Scatti + paga.Valore;
                                    break;
                                case 37:
                                case 204:
                                    tracciato.Superminimo = tracciato.Superminimo + paga.Valore;
                                    break;
                            }
                                
                            tracciato.Retribuzionemensile = tracciato.Retribuzionemensile + paga.Valore;
                        }

                        // Annual gross is monthly pay times the contract's month count, e.g. 2000
                        // × 14 = 28000; a null NumeroMensilita makes Value throw
                        // InvalidOperationException.
                        tracciato.RAL = tracciato.Retribuzionemensile * (int)varianti.NumeroMensilita.Value;

                        // The variant's free-text Note is used as the agreed net amount.
                        tracciato.NettoConvenuto = varianti.Nota;
                        tracciato.Mansioni = varianti.Mansioni;
                        tracciato.Qualifica = varianti.Qualifica;
                        tracciato.Livello = varianti.Livello;

                        if (varianti.Cedolini != null)
                        {
                            foreach (var cedolino in varianti.Cedolini)
                            {
                                // Netto and LordoMese add up every payslip of the variant for the
                                // month, each converted with ToDecimal before being added.
                                tracciato.Netto = tracciato.Netto + Libreria.FunzioniNumeriche.ToDecimal(cedolino.Netto);
                                tracciato.LordoMese = tracciato.LordoMese + Libreria.FunzioniNumeriche.ToDecimal(cedolino.Lordo);
                            }
                        }

                    }
                }
            }

                // The collection is empty when no employee of the company qualifies for the month.
                return listatracciato;
        }
    }
}
