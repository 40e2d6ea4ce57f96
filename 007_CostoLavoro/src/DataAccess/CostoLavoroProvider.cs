/*
 * Reads company, activity, contract, level, qualification, building-fund and payroll data from the
 * payroll library database and turns it into the model objects used for labour-cost calculation.
 * Each public or internal method opens its own LibreriaDBContext, reads the rows it needs inside
 * that scope and copies them into new model instances, so callers get objects detached from any
 * context. The methods share no state and can be called in any order, except that
 * GetParametriContributivi expects the cost record's Attivita to be filled beforehand, for example
 * from a CaricaAttivita result.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using CostoLavoro.Model;
using LibreriaPaghe.Model;
using System.Data.Common;
using Microsoft.EntityFrameworkCore;
using static Microsoft.EntityFrameworkCore.DbLoggerCategory;
using Microsoft.EntityFrameworkCore.Diagnostics;

namespace CostoLavoro.DataAccess
{
	/// <summary>
	/// Classe che racchiude i metodi per il caricamento dati per la classe CostoLavoro
	/// </summary>
	public class CostoLavoroProvider
	{

        /// <summary>
        /// Returns every company row with its registry data flattened into one model record; with
        /// no companies the collection is empty, not null.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
		{
            ObservableCollection<Aziende> result = new ObservableCollection<Aziende>();




            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // The include loads each company's registry record in the same query, since every
                // field but Id and Codice is read from it.
                var a = _ctx.aziende.Include("anagrafica");

                foreach (var item in a)
                {
                    Model.Aziende record = new Model.Aziende();

                    // The stored Id is cast to int for the model record.
                    record.Id = (int)item.Id;
                    record.Codice = item.Codice;
                    record.RagionprineVane = item.anagrafica.RagionprineVane;
                    record.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    record.PartitaIva = item.anagrafica.PartitaIva;
                    // An empty or null internal description falls back to the company name, so a
                    // company with name "Alfa" and no internal description shows "Alfa".
                    if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna) )
                        record.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else
                        record.DescrizioneInterna = item.anagrafica.DescrizioneInterna;

                    record.IdAnagrafica = item.anagrafica.Id;

                    result.Add(record);
                }
            }

            return result;
		}

        /// <summary>
        /// Builds the activities of one company, each carrying its IRAP rate for the year of the
        /// given month, its branch's patron-saint day and the building-fund contribution rows of
        /// its linked bodies.
        /// </summary>
        public ObservableCollection<Model.Aziendeattivita> CaricaAttivita(int codiceazienda, DateTime iniziomese)
        {
            ObservableCollection<Model.Aziendeattivita> result = new ObservableCollection<Model.Aziendeattivita>();
            Model.Aziendeattivita item;

            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // The chain of includes loads contracts, yearly data, linked bodies and their
                // building funds with contributions and branches, so the loop below reads them
                // without further queries.
                var a = _ctx.aziendeattivita.Include("aziendeattivitacontratti").Include("aziendeattivitadatiannuali").Include("aziendeattivitaenti").Include("aziendeattivitaenti.aziendeenti").Include("aziendeattivitaenti.aziendeenti.casseedili").Include("aziendeattivitaenti.aziendeenti.casseedili.casseedilicontributi").Include("aziendesedi"
).Where(x => x.IdAziende == codiceazienda);

                foreach (var itematt in a)
                {
                    item = new Model.Aziendeattivita();
                    // The rate starts at zero and stays zero when the activity has no yearly row
                    // for the requested year.
                    item.AliquotaIRAP = 0;
                    if (itematt.aziendesedi != null)
                        item.GiornoPatrono = itematt.aziendesedi.GiornoPatrono;

                    // Only the calendar year of iniziomese is matched: for any month of 2024 the
                    // row with Anno 2024 is used.
                    var aliquota = itematt.aziendeattivitadatiannuali.FirstOrDefault(z => z.Anno == iniziomese.Year);
                    if (aliquota != null)
                        item.AliquotaIRAP = aliquota.AliquotaIRAP;

                    foreach (var itemattEnte in itematt.aziendeattivitaenti)
                    {
                        // Linked bodies without a building fund are skipped.
                        if (itemattEnte.aziendeenti.casseedili != null)
                        {
                            // The collection is recreated for each body that has a building fund,
                            // so when several do, only the rows of the last one remain.
                            item.CassaEdileContributi = new ObservableCollection<Casseedilicontributi>();
                            foreach (var cont in itemattEnte.aziendeenti.casseedili.casseedilicontributi)
                            {
                                Model.Casseedilicontributi contr = new Model.Casseedilicontributi();
                                Libreria.GestioneDB.CopiaProprieta(cont, contr);
                                // The province is taken from the parent fund so each contribution
                                // row knows which fund it came from.
                                contr.IdProvincia = itemattEnte.aziendeenti.casseedili.IdProvincia;
                                item.CassaEdileContributi.Add(contr);
                            }
                        }
                    }

                    // The remaining matching properties are copied from the entity after the
                    // derived fields have been set, and the finished record is then added.
                    Libreria.GestioneDB.CopiaProprieta(itematt, item);
                    result.Add(item);
                }
            }

            return result;
        }
        /// <summary>
        /// Returns every contract with its sector description and its daily and hourly divisors
        /// exposed under the model's own names.
        /// </summary>
        public ObservableCollection<Model.Contratti> CaricaContratti()
        {
            ObservableCollection<Model.Contratti> result = new ObservableCollection<Model.Contratti>();



            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                var a = _ctx.contratti.Include("settori");


                foreach (var item in a)
                {
                    Model.Contratti record = new Model.Contratti();

                    Libreria.GestioneDB.CopiaProprieta(item, record);
                    // The sector is included in the query because its description is read for each
                    // contract.
                    record.DescrizioneSettore = item.settori.Descrizione;
                    record.GiorniContratto = item.DivisoreGiornaliero;
                    record.OreContratto = item.DivisoreOrario;

                    result.Add(record);
                }
            }

            return result;
        }

        /// <summary>
        /// Returns the levels of one contract as generic table rows of Id, code and description; an
        /// unknown contract gives an empty collection.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaLivelli(int idcontratto)
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> result = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            Libreria.GestioneTabelle.Tabelle record;


            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                var a = _ctx.livelli.Where(z => z.IdContratto == idcontratto);

                foreach (var item in a)
                {
                    record = new Libreria.GestioneTabelle.Tabelle();

                    record.Id = item.Id;
                    // The level code is stored as text because the generic table row holds codes
                    // as strings.
                    record.Codice = item.Codice.ToString();
                    record.Descrizione = item.Descrizione;


                    result.Add(record);
                }
            }

            return result;
        }
        /// <summary>
        /// Returns the qualifications of one sector, each with the employee contribution and the
        /// total contribution rate in force on the given month.
        /// </summary>
        public ObservableCollection<Qualifiche> CaricaQualifiche(int idsettore, DateTime iniziomese)
        {
            ObservableCollection<Qualifiche> result = new ObservableCollection<Qualifiche>();




            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // The inner join yields one row per contribution record, so a qualification with
                // three contribution periods appears three times and one with none does not appear
                // at all.
                var rawrecords = from Tqual in _ctx.qualifiche
                                 join Tqualcontributi in _ctx.qualifichecontributi on Tqual.Id equals Tqualcontributi.IdQualifica
                                 where (Tqual.IdSettore == idsettore)
                                 select new
                                 {
                                     // Each row also carries all of the qualification's
                                     // contribution periods, so any one of its duplicate rows has
                                     // everything needed.
                                     Tqual.Id,
                                     Tqual.Codice,
                                     Tqual.Descrizione,
                                     Tqual.QualificaAssicurativa,
                                     Tqual.swVersamentoMarche,
                                     Tqual.PercentualeEsenzioneInail,
                                     Tqual.PercentualeEsenzioneInps,
                                     Contributi = Tqual.qualifichecontributi.Select(r => new
                                     {
                                         r.Decorrenza,
                                         r.CtrLavoratore,
                                         r.CtrCig,
                                         r.CtrCuaf,
                                         r.CtrDs,
                                         r.CtrIvs,
                                         r.CtrMalattia,
                                         r.CtrMaternita,
                                         r.CtrTfr
                                     })
                                 };

                foreach (var record in rawrecords)
                {
                    // Rows are merged by Id: only the first row of each qualification builds a
                    // result, and the later duplicates are ignored.
                    Model.Qualifiche item = result.FirstOrDefault(z => z.Id == record.Id);
                    if (item == null)
                    {
                        item = new Qualifiche();
                        Libreria.GestioneDB.CopiaProprieta(record, item);

                        // A qualification whose contribution periods all start after the month
                        // keeps no contribution values but is still added.
                        if (record.Contributi.Where(z => z.Decorrenza <= iniziomese).Count() != 0)
                        {
                            // The period in force is the latest start date not after the month:
                            // with periods from January 2020 and January 2023, March 2022 picks
                            // January 2020.
                            var contributiqualifica = (from o in record.Contributi.Where(z => z.Decorrenza <= iniziomese)
                                                       orderby o.Decorrenza
                                                       select o).Last();
                            if (contributiqualifica != null)
                            {

                                item.ContributiDipendente = contributiqualifica.CtrLavoratore;
                                // The total is the sum of the seven employer components present,
                                // with each null component left out; the employee share
                                // CtrLavoratore is not part of it.
                                item.ContributiTotali = 0;
                                if (contributiqualifica.CtrIvs.HasValue)
                                    item.ContributiTotali = Libreria.FunzioniNumeriche.AggiungiValore(item.ContributiTotali, contributiqualifica.CtrIvs);
                                if (contributiqualifica.CtrDs.HasValue)
                                    item.ContributiTotali = Libreria.FunzioniNumeriche.AggiungiValore(item.ContributiTotali, contributiqualifica.CtrDs);
                                if (contributiqualifica.CtrTfr.HasValue)
                                    item.ContributiTotali = Libreria.FunzioniNumeriche.AggiungiValore(item.ContributiTotali, contributiqualifica.CtrTfr);
                                if (contributiqualifica.CtrCuaf.HasValue)
                                    item.ContributiTotali = Libreria.FunzioniNumeriche.AggiungiValore(item.ContributiTotali, contributiqualifica.CtrCuaf);
                                if (contributiqualifica.CtrCig.HasValue)
                                    item.ContributiTotali = Libreria.FunzioniNumeriche.AggiungiValore(item.ContributiTotali, contributiqualifica.CtrCig);
                                if (contributiqualifica.CtrMalattia.HasValue)
                                    item.ContributiTotali = Libreria.FunzioniNumeriche.AggiungiValore(item.ContributiTotali, contributiqualifica.CtrMalattia);
                                if (contributiqualifica.CtrMaternita.HasValue)
                                    item.ContributiTotali = Libreria.FunzioniNumeriche.AggiungiValore(item.ContributiTotali, contributiqualifica.CtrMaternita);

                            }
                        }

                        result.Add(item);
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Returns the building-fund contribution rates of one province in force on the given
        /// month, or an empty record when the province has no fund.
        /// </summary>
        public Casseedilicontributi CaricaCassaEdileContributi(short idprovincia, DateTime iniziomese)
        {
            Casseedilicontributi result = new Casseedilicontributi();

            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only the first fund of the province is used.
                var cassaedile = _ctx.casseedili.Include("casseedilicontributi").FirstOrDefault(z => z.IdProvincia == idprovincia);
                if (cassaedile != null)
                {

                    // Uses the same in-force rule as the qualifications: the latest start date on
                    // or before the month, or none if every period starts later.
                    var contributiCassaEdile = (from o in cassaedile.casseedilicontributi.Where(z => z.Decorrenza <= iniziomese)
                                                orderby o.Decorrenza
                                                select o).LastOrDefault();

                    if (contributiCassaEdile != null)
                        Libreria.GestioneDB.CopiaProprieta(contributiCassaEdile, result);

                    // The province is set even when no period is in force, so the caller gets a
                    // record holding only IdProvincia.
                    result.IdProvincia = cassaedile.IdProvincia;

                }
            }
            return result;
        }

        /// <summary>
        /// Returns the code of one pay element, or an empty string when the Id is not found.
        /// </summary>
        internal string GetElementoRetributivo(int idelemento)
        {
            string result = string.Empty;
            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = _ctx.elementiretributivi.FirstOrDefault(z => z.Id == idelemento);
                if (item != null)
                {
                    result = item.Codice;
                }
            }
            return result;
        }

        /// <summary>
        /// Fills Irap and the FIS threshold flags on the given cost record. Attivita must be set,
        /// since bridator rate and Id are read before any query.
        /// </summary>
        internal void GetParametriContributivi(Model.CostoLavoro costoLavoroCorrente)
        {
            // The activity's IRAP rate is the starting value; null or zero is replaced by 4.25.
            costoLavoroCorrente.Irap = costoLavoroCorrente.Attivita.AliquotaIRAP;
            if (Libreria.FunzioniNumeriche.IsNullOrZero(costoLavoroCorrente.Irap))
                costoLavoroCorrente.Irap = new decimal(4.25);

            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only bodies of the INPS type linked to the current activity are considered.
                var attivitaEnti = _ctx.aziendeattivitaenti.Where(x => (x.IdAttivita == costoLavoroCorrente.Attivita.Id && x.aziendeenti.TipoEnte == (int)Libreria.Enumeratori.enumEntiGestione.INPS));

                var ent = from Tatt in attivitaEnti
                          select new { ente = Tatt.aziendeenti };

                // When several INPS bodies match, only the first is used; with none, the FIS flags
                // are left untouched.
                if (ent.Count() > 0)
                {
                    var enteInps = ent.First().ente;
                    // A solidarity fund must be set and the previous-semester workforce must be
                    // nonzero for any flag to be set.
                    if (enteInps.IdFondoSolidarietaINPS != 0 && Libreria.FunzioniNumeriche.IsNullOrZero(enteInps.ForzaSemestrePrecedente)==false)
                    {
                        // The workforce picks one band: 1 to 5 sets swFIS1, 6 to 15 sets swFIS5,
                        // above 15 sets swFIS15; for example 10 sets swFIS5. Flags are only ever
                        // set, never cleared.
                        if (enteInps.ForzaSemestrePrecedente <= 5)
                            costoLavoroCorrente.swFIS1 = true;
                        else if (enteInps.ForzaSemestrePrecedente <= 15)
                            costoLavoroCorrente.swFIS5 = true;
                        else
                            costoLavoroCorrente.swFIS15 = true;

                    }
                }
            }
        }


        /// <summary>
        /// Returns the total incentive amount declared for one worker, identified by tax code, in
        /// one company for one year and month, or zero when no declaration row matches.
        /// </summary>
        private Decimal CaricaIncentivi(int idazienda, string codiceFiscale, int annoCorrente, int meseCorrente)
        {
            Decimal result = 0;

            using (Libreria.DataContext.LibreriaDBContext _ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // The company is reached through the linked body of each declaration row, so rows
                // from every body of the company are included.
                IQueryable<Libreria.Model.uniemensdipendenti> retIncentivi = _ctx.uniemensdipendenti.Where(Tuni => Tuni.aziendeenti.IdAziende == idazienda && Tuni.CodiceFiscale == codiceFiscale && Tuni.Anno == annoCorrente && Tuni.Mese == meseCorrente);


                // Each Sum runs as bridator own query; ToDecimal turns a null sum into a number before
                // the three are added, so one empty column does not void the total.
                if (retIncentivi != null && retIncentivi.Count() != 0)
                    result = ( Libreria.FunzioniNumeriche.ToDecimal(retIncentivi.Sum(x => x.IncentivoImporto))
                               + Libreria.FunzioniNumeriche.ToDecimal(retIncentivi.Sum(x => x.IncentivoImporto2))
                                + Libreria.FunzioniNumeriche.ToDecimal(retIncentivi.Sum(x => x.IncentivoImporto3)));
            }

            // With no matching rows the result stays at its initial zero.
            return result;
        }
    }
}
