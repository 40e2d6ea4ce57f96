using EsportazioneCP.Model;
using GestioneAnagrafica.BusinessLogic;
using GestioneAnagrafica.Elaborazioni;
using GestioneAnagrafica.Finestre;
using GestioneAnagrafica.Import;
using GestioneAnagrafica.Interfacce;
using GestioneAnagrafica.Viste;
using Libreria;
using Libreria.BackupRestore;
using Libreria.Database;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace EsportazioneCP.DataAccess
{
    public partial class EsportazioneCPProvider
    {
        /// <summary>
        /// Builds one totals row per hiring progressive number (Matricola) from the company's
        /// payslip footers and social-contribution rows in the period. Rows are created on first
        /// sight, so an employee appears even if only one of the two sources has data.
        /// </summary>
        internal ObservableCollection<StoricoCedolini> CaricaStoricoCedolini(int idazienda, int anno, int mese)
        {
            // Carico i cedolini
            int mesedal = (anno * 100) + 01;
            // The period runs from January up to the month before the given one, as yyyymm
            // integers: anno 2023, mese 4 gives 202301 to 202303. With mese 1 the upper bound is
            // 202300, below the lower one, so no slips match and the list comes back empty.
            int meseal = (anno * 100) + (mese - 1);

            ObservableCollection<StoricoCedolini> resultList = new ObservableCollection<StoricoCedolini>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                //----------------------------------------------
                //RESTITUISCO I IMPONIBILI E DETRAZIONI -PER APP 
                var pie = db.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                                        && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal &&  Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal).OrderBy(Tpiede => Tpiede.Id)                                 
                                        .Select(i => new {
                                            Matricola = i.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                            Cedolino = i.cedolini,                                            
                                            Piede = i,
                                            mese = (i.cedolini.cedolinitipi.MeseCompetenza % 100)
                                        })
                                        .ToList();
                using (var tobjmatricola = pie.GetEnumerator())
                {
                    while (tobjmatricola.MoveNext())
                    {
                        var item = tobjmatricola.Current;
                        // Linear lookup per record, so cost grows with records times distinct
                        // employees.
                        var dc = resultList.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (dc == null)
                        {
                            dc = new StoricoCedolini
                            {
                                Matricola = item.Matricola
                            };
                            resultList.Add(dc);
                        }
                        dc.ImponibileFiscale += item.Piede.ImponibileFiscale.ToDecimal();
                        // Taxable pay, withheld tax and the values below are plain running sums
                        // over every slip in the period; null amounts are added through ToDecimal.
                        dc.ImpostaPagata += item.Piede.RitenuteFiscali.ToDecimal();
                        //Calcolo ImponibileTFR
                        dc.ImponibileTFR += FunzioniNumeriche.Arrotonda((item.Piede.AccantonamentoTfrAzienda.ToDecimal() + item.Piede.AccantonamentoTfrFondo.ToDecimal()) * 13.5M , 2);                                          

                        //Se ImponibileFiscaleAnno è 0 (solo conguaglio)
                        if (!item.Piede.ImponibileFiscaleAnno.IsNullOrZero()) 
                        {
                             // When the slip carries a yearly taxable amount, bridator yearly gross tax
                             // and deductions replace the running totals, so the last such slip in
                             // Id order wins; reordering the query changes the result.
                             dc.ImpostaLorda = item.Piede.ImpostaLordaAnno.ToDecimal(); 
                             dc.TotaleDetrazioni = item.Piede.DetrazionePersonale.ToDecimal();
                             dc.TotaleDetrazioni += item.Piede.DetrazioneConiuge.ToDecimal();
                             dc.TotaleDetrazioni += item.Piede.DetrazioneFigli.ToDecimal();
                             dc.TotaleDetrazioni += item.Piede.DetrazioneAltre.ToDecimal();

                             dc.DetrazioneDipendente = item.Piede.DetrazionePersonale.ToDecimal();
                             dc.DetrazioneConiuge = item.Piede.DetrazioneConiuge.ToDecimal();
                             dc.DetrazioneFigli = item.Piede.DetrazioneFigli.ToDecimal();
                             dc.DetrazioneAltre = item.Piede.DetrazioneAltre.ToDecimal();
                        }
                        else
                        {
                            // Slips with no yearly taxable amount only add their monthly gross tax
                            // and deductions on top of whatever the last yearly slip set.
                            dc.ImpostaLorda += item.Piede.ImpostaLorda.ToDecimal();
                            dc.TotaleDetrazioni += item.Piede.DetrazionePersonale.ToDecimal();
                            dc.TotaleDetrazioni += item.Piede.DetrazioneConiuge.ToDecimal();
                            dc.TotaleDetrazioni += item.Piede.DetrazioneFigli.ToDecimal();
                            dc.TotaleDetrazioni += item.Piede.DetrazioneAltre.ToDecimal();

                            dc.DetrazioneDipendente += item.Piede.DetrazionePersonale.ToDecimal();
                            dc.DetrazioneConiuge += item.Piede.DetrazioneConiuge.ToDecimal();
                            dc.DetrazioneFigli += item.Piede.DetrazioneFigli.ToDecimal();
                            dc.DetrazioneAltre += item.Piede.DetrazioneAltre.ToDecimal();
                        }

                        //Arretrati e Premi
                        dc.ImponibileArretrati += item.Piede.ImponibileArretrati.ToDecimal();
                        dc.ImpostaArretrati += item.Piede.RitenuteArretrati.ToDecimal();

                        dc.ImponibilePremi += item.Piede.ImponibilePremi.ToDecimal();
                        dc.ImpostaPremi += item.Piede.RitenutePremi.ToDecimal();

                        //Calcolo Preavviso
                        dc.Preavviso += item.Piede.ContributiPreavviso.ToDecimal() + item.Piede.ImponibilePreavviso.ToDecimal();
                        // Notice pay above already includes these contributions; this field keeps
                        // them separately as well.
                        dc.ContributiPreavviso += item.Piede.ContributiPreavviso.ToDecimal();

                        //IVSAggiuntivo
                        dc.IVSAggiuntivo += item.Piede.RitenuteIvsAggiuntivo.ToDecimal();

                    }  

                } //Fine Tobj piede
                                
                //RESTITUISCO I CONTRIBUTI - PER APP
                var ente = db.cedolinienti.Where(Tente => Tente.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                                            && Tente.Tipo == "I" 
                                                            && Tente.cedolini.cedolinitipi.MeseCompetenza >= mesedal &&  Tente.cedolini.cedolinitipi.MeseCompetenza <= meseal)
                                 .Select(i => new
                                 {
                                     Matricola = i.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                     mese = (i.cedolini.cedolinitipi.MeseCompetenza % 100),
                                     cedolinienti = i
                                 })
                                 .ToList();

                // Only institution rows of type "I" reach this loop, and they are added to the
                // same per-employee rows as the footer totals.
                using (var tobjmatricola = ente.GetEnumerator())
                {
                    while (tobjmatricola.MoveNext())
                    {
                        var item = tobjmatricola.Current;
                        var dc = resultList.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (dc == null)
                        {
                            dc = new StoricoCedolini
                            {
                                Matricola = item.Matricola                                
                            };
                            resultList.Add(dc);
                        }

                        // The three employee-contribution columns are summed into one figure,
                        // while only the first taxable column is taken.
                        dc.ContributiDipendente += item.cedolinienti.ContributoDipendente1.ToDecimal();
                        dc.ContributiDipendente += item.cedolinienti.ContributoDipendente2.ToDecimal();
                        dc.ContributiDipendente += item.cedolinienti.ContributoDipendente3.ToDecimal();
                        dc.Imponibile += item.cedolinienti.Imponibile1.ToDecimal();
                        
                    }

                } //Fine Tobj ente

            }
            return resultList;
        }

        /// <summary>
        /// Second export: per-employee totals of integration bonus amounts and the fiscal bonus
        /// over the same January to previous-month window.
        /// </summary>
        internal ObservableCollection<StoricoCedolini> CaricaStoricoCedolini2(int idazienda, int anno, int mese)
        { //Esportazione 2
            // Used to flip negative bonus amounts into positive recovered values.
            decimal valueSegno = -1;

            // Carico i cedolini
            int mesedal = (anno * 100) + 01;
            int meseal = (anno * 100) + (mese - 1);                              

            ObservableCollection<StoricoCedolini> resultList = new ObservableCollection<StoricoCedolini>();
            
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                var pie = db.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal).OrderBy(Tpiede => Tpiede.Id)
                        .Select(i => new
                        {                            
                            Matricola = i.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                            Cedolino = i.cedolini,
                            Piede = i,
                            mese = (i.cedolini.cedolinitipi.MeseCompetenza % 100)
                        })
                        .ToList();
                
                using (var tobjmatricola = pie.GetEnumerator())
                {
                    while (tobjmatricola.MoveNext())
                    {
                        var item = tobjmatricola.Current;
                        var dc = resultList.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (dc == null)
                        {
                            dc = new StoricoCedolini
                            {
                                Matricola = item.Matricola
                            };
                            resultList.Add(dc);
                        }                        

                        //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                        if (item.Piede.BonusDL32020 is not null && item.Piede.BonusDL32020 < 0)
                        { //Se il segno della riga di Piede è - (conguaglio) va sulla TAG trattamentoIntegrativoRecuperato
                            // A negative bonus marks an adjustment and is stored as a positive
                            // recovered amount: -200 becomes 200.
                            dc.TrattamentoIntegrativoRecuperato += (item.Piede.BonusDL32020 * valueSegno).ToDecimal();
                        }
                        else 
                        {
                            // Null or non-negative bonuses land here; a null adds through
                            // ToDecimal like any other amount.
                            dc.TrattamentoIntegrativo += item.Piede.BonusDL32020.ToDecimal();
                        }
                        
                        //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                        dc.TrattamentoIntegrativoDaRecuperareRate += item.Piede.BonusDL32020Dovuto.ToDecimal();

                        //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                        dc.TrattamentoIntegrativoRecuperatoRate += item.Piede.BonusDL32020AnnoPrecedente.ToDecimal();
                        
                        //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                        dc.BonusFiscale += item.Piede.BonusFiscale.ToDecimal();
                    }

                } //Fine Tobj dic

            }
            return resultList;
        }
                   
        /// <summary>
        /// Lists the distinct unions referenced by the company's employment relationships that have
        /// a union profile, one entry per union Codice.
        /// </summary>
        internal ObservableCollection<sindacati> CaricaSindacati(int idazienda)
        {
            ObservableCollection<sindacati> resultList = new ObservableCollection<sindacati>();
        // sindicati
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only relationships with a union profile are read, so the navigation to the union
                // can be followed for each row.
                var sindicati = db.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda && Trapp.IdProfiloSindacato != null)
                        .Select(x => new
                        {
                            sindacato = x.sindacatiprofili.sindacati
                        })
                        .ToList();

                using (var tobjsindacati = sindicati.GetEnumerator())
                {
                    while (tobjsindacati.MoveNext())
                    {

                        var item = tobjsindacati.Current;
                        // Deduplicates by Codice; the first union object seen for a code is the
                        // one returned.
                        var dc = resultList.FirstOrDefault(t => t.Codice == item.sindacato.Codice);
                        if (dc == null)
                            resultList.Add(item.sindacato);
                    }
                }
            }
            return resultList;
        }
    }
}
