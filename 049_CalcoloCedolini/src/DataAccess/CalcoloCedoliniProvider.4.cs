using System;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Presenze.Model;
using Main.Util;
using System.Windows;
using StampaMalattie.Model;
using CalcoloCedolini.Model;
using StampaMalattieEdili.Model;
using StampaInfortuni.Model;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Builds a Dipendenti snapshot for one contract variant in the given month and year.
        /// Besides reading, it may show a dialog and write a new end date back through
        /// AggiornaDataTerminePrevista, so calling it from a non-UI thread or in batch loops has
        /// side effects.
        /// </summary>
        private Dipendenti PrendiDatiDipendente(int idrapportolavorovarianti,
                                                int mese,
                                                int anno)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The whole graph is projected in one query so every later step reads in-memory
                // data. FirstOrDefault yields null for an unknown id, and the code below
                // dereferences it without a check.
                var DatiDipendente =
                    (
                    from rapportilavorovarianti in DNROC.rapportilavorovarianti
                    join rapportilavoro in DNROC.rapportilavoro on rapportilavorovarianti.IdRapportoLavoro equals rapportilavoro.Id
                    where rapportilavorovarianti.Id == idrapportolavorovarianti
                    select new
                    {
                        Id = rapportilavorovarianti.Id,
                        IdRapportoLavoro = rapportilavorovarianti.IdRapportoLavoro,
                        giorniagricoli = rapportilavorovarianti.giorniagricoli,
                        rapportilavoro = new
                        {
                            TipoLavoratoreStatisticoUniemens = rapportilavoro.TipoLavoratoreStatisticoUniemens,
                            ProgressivoAssunzione = rapportilavoro.ProgressivoAssunzione,
                            DataAssunzione = rapportilavoro.DataAssunzione,
                            DataLicenziamento = rapportilavoro.DataLicenziamento,
                            DataTerminePrevista = rapportilavoro.DataTerminePrevista,
                            TipoPresenze = rapportilavoro.TipoPresenze,
                            TipoLicenziamentoUniemens = rapportilavoro.TipoLicenziamentoUniemens,
                            datianagrafici = new
                            {
                                anagrafica = rapportilavoro.anagrafica,
                                conticorrenti = rapportilavoro.anagrafica.conticorrenti,
                                anagraficastorico = rapportilavoro.anagrafica.anagraficastorico,
                                anagraficaoneri=rapportilavoro.anagrafica.anagraficaoneri
                            }
                        },
                        datiqualifica = new
                        {
                            qualifiche =rapportilavorovarianti.qualifiche,
                            qualifichecontributi =rapportilavorovarianti.qualifiche.qualifichecontributi,
                            qualificheenti =rapportilavorovarianti.qualifiche.qualificheenti
                        },
                        livelli=rapportilavorovarianti.livelli,
                        centricosto=rapportilavorovarianti.centricosto,
                        aziendeinailposizioni=(from aziendeinailposizioni in DNROC.aziendeinailposizioni
                                              where aziendeinailposizioni.Id==rapportilavorovarianti.IdPosizioneInail
                                              select new
                                              {
                                                  Numero=aziendeinailposizioni.Numero,
                                                  aziendeinailposizionianno=aziendeinailposizioni.aziendeinailposizionianno
                                              }).FirstOrDefault()
                    }
                    ).FirstOrDefault();
                // DataInizio and DataFine bound the payroll month; they select the contribution
                // rates in force and decide whether a termination falls inside the month.
                DateTime DataInizio;
                DateTime DataFine;
                InfoGlobali.DateMese(mese, anno, out DataInizio, out DataFine);


                Dipendenti Dipendente = new Dipendenti();
                Dipendente.IdRapportolavoroVarianti = DatiDipendente.Id;
                Dipendente.IdRapportoLavoro = DatiDipendente.IdRapportoLavoro;
                Dipendente.TipoLavoratoreStatisticoUniemens = DatiDipendente.rapportilavoro.TipoLavoratoreStatisticoUniemens;
                Dipendente.Nome =
                    DatiDipendente.rapportilavoro.datianagrafici.anagrafica.RagionprineVane;
                Dipendente.Matricola =
                    DatiDipendente.rapportilavoro.ProgressivoAssunzione;
                Dipendente.DataNascita =
                    DatiDipendente.rapportilavoro.datianagrafici.anagrafica.DataNascita;
                Dipendente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                GestioneDB.CopiaProprieta(DatiDipendente.rapportilavoro.datianagrafici.anagrafica,
                    Dipendente.Anagrafica);
                // Only the first bank account is used; with no accounts Iban keeps whatever
                // default Dipendenti gives it.
                if(DatiDipendente.rapportilavoro.datianagrafici.anagrafica.conticorrenti!=null &&
                    DatiDipendente.rapportilavoro.datianagrafici.anagrafica.conticorrenti.Count()>0)
                  Dipendente.Iban = DatiDipendente.rapportilavoro.datianagrafici.anagrafica.conticorrenti.FirstOrDefault().Iban;

                Dipendente.Domicili = new ObservableCollection<Anagraficastorico>();
                foreach (Libreria.Model.anagraficastorico as_ in DatiDipendente.rapportilavoro.datianagrafici.anagrafica.anagraficastorico)
                {
                    GestioneAnagrafica.Model.Anagraficastorico Temp_ = new GestioneAnagrafica.Model.Anagraficastorico();
                    GestioneDB.CopiaProprieta(as_, Temp_);
                    Dipendente.Domicili.Add(Temp_);
                }
                Dipendente.DataAssunzione =
                    DatiDipendente.rapportilavoro.DataAssunzione;
                Dipendente.DataLicenziamento =
                    DatiDipendente.rapportilavoro.DataLicenziamento;




                // The expected end date only counts when it lies in the month being processed; in
                // any other month the stored termination date is used unchanged.
                if (!FunzioniNumeriche.IsNullOrZero(DatiDipendente.rapportilavoro.DataTerminePrevista))
                {
                    if(DatiDipendente.rapportilavoro.DataTerminePrevista.Value.Month==mese &&
                        DatiDipendente.rapportilavoro.DataTerminePrevista.Value.Year==anno)
                    {
                        // The expected end date wins by default, even when no termination date is
                        // set. Only an existing, different termination date triggers the question,
                        // and answering No keeps the stored one.
                        bool swCambiaData = true;
                        if (!FunzioniNumeriche.IsNullOrZero(DatiDipendente.rapportilavoro.DataLicenziamento) &&
                            DatiDipendente.rapportilavoro.DataLicenziamento != DatiDipendente.rapportilavoro.DataTerminePrevista)
                        {
                            if (MessageBox.Show("La data di licenziamento(" + DatiDipendente.rapportilavoro.DataLicenziamento.Value.ToShortDateString() + ")" + Environment.NewLine
                                + "differisce da quella presunta (" + DatiDipendente.rapportilavoro.DataTerminePrevista.Value.ToShortDateString() + ")." + Environment.NewLine
                                + "La cambio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                                swCambiaData = false;
                        }

                        // Set before the branch so a No answer leaves the original termination
                        // date in place.
                        Dipendente.DataLicenziamento = DatiDipendente.rapportilavoro.DataLicenziamento;
                        if (swCambiaData)
                        {
                            Dipendente.DataLicenziamento = DatiDipendente.rapportilavoro.DataTerminePrevista;
                            // The chosen date is persisted at once, so reopening the same month no
                            // longer finds a difference and does not ask again.
                            AggiornaDataTerminePrevista(Dipendente.IdRapportoLavoro,
                                Dipendente.DataLicenziamento.Value);
                        }
                    }
                }

                Dipendente.Contratto = new Contratti();
                Dipendente.ContrattiFerie = new Contrattiferie();
                Dipendente.ContrattiPermessi = new Contrattiferie();
                Dipendente.Qualifica = new Qualifiche();
                Dipendente.Qualifica.Contributi = new Qualifichecontributi();
                Dipendente.Qualifica.Enti = new ObservableCollection<Qualificheenti>();
                GestioneDB.CopiaProprieta(DatiDipendente.datiqualifica.qualifiche,
                    Dipendente.Qualifica);
                // Picks the contribution row with the latest Decorrenza not after the first day of
                // the month. If every row starts later, Contributi stays as a fresh empty object
                // rather than null.
                if (DatiDipendente.datiqualifica.qualifichecontributi
                    .Where(x => x.Decorrenza <= DataInizio).Count() > 0)
                    GestioneDB.CopiaProprieta(DatiDipendente.datiqualifica.qualifichecontributi
                        .Where(x => x.Decorrenza <= DataInizio)
                        .OrderBy(o => o.Decorrenza).Last(), Dipendente.Qualifica.Contributi);
                foreach (Libreria.Model.qualificheenti as_ in DatiDipendente.datiqualifica.qualificheenti)
                {
                    Qualificheenti Temp_ = new Qualificheenti();
                    GestioneDB.CopiaProprieta(as_, Temp_);
                    Dipendente.Qualifica.Enti.Add(Temp_);
                }
                if (DatiDipendente.livelli != null)
                    Dipendente.Livello = DatiDipendente.livelli.Codice;
                if (DatiDipendente.centricosto!=null)
                  Dipendente.DescrizioneCentroCosto = DatiDipendente.centricosto.Descrizione;

                Dipendente.RapportoLavoro = new Rapportilavoro();
                Dipendente.Rapportolavorovarianti = new Rapportilavorovarianti();
                Dipendente.ListaElementiretributivi = new ObservableCollection<Rapportipelrelixlementiretributivi>();
                Dipendente.ListaRapportiprecedenti = new ObservableCollection<Rapportilavoroprecedenti>();
                Dipendente.ListaEnti = new ObservableCollection<Rapportipelrelixnti>();
                Dipendente.Datiannuali = new Rapportilavorodatiannuali();
                Dipendente.DatiannualiEstero = new Rapportilavorodatiannuali();
                Dipendente.ListaCedolinieventi = new ObservableCollection<Cedolinieventi>();
                // An employee without an accident-insurance position leaves PosizioneInail and
                // TassoInail at their defaults.
                if (DatiDipendente.aziendeinailposizioni != null)
                {
                    if (DatiDipendente.aziendeinailposizioni.Numero != null)
                        Dipendente.PosizioneInail = DatiDipendente.aziendeinailposizioni.Numero.Value.ToString("00000000");
                    if (DatiDipendente.aziendeinailposizioni.aziendeinailposizionianno.Count() > 0)
                    {
                        // Uses the most recent yearly rate at or before the payroll year, so a
                        // year with no row falls back to an earlier one.
                        var aziendeinailposizionianno =
                            DatiDipendente.aziendeinailposizioni.aziendeinailposizionianno
                            .Where(x => x.Anno <= anno)
                                .OrderByDescending(o=>o.Anno).FirstOrDefault();
                        if (aziendeinailposizionianno != null && aziendeinailposizionianno.Tasso != null && aziendeinailposizionianno.Tasso != 0)
                        {
                            Dipendente.TassoInail = aziendeinailposizionianno.Tasso.Value;
                            // The two percentages are applied one after the other, not summed. A
                            // rate of 10 with 20 and 10 gives 10 × 0.8 = 8, then 8 × 0.9 = 7.2,
                            // not 7.
                            if (!FunzioniNumeriche.IsNullOrZero(aziendeinailposizionianno.Tasso))
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(aziendeinailposizionianno.AgevolazionePerc))
                                    Dipendente.TassoInail = Dipendente.TassoInail * (100 - aziendeinailposizionianno.AgevolazionePerc.Value) / 100;
                                if (!FunzioniNumeriche.IsNullOrZero(aziendeinailposizionianno.RiduzioneL1472013))
                                    Dipendente.TassoInail = Dipendente.TassoInail * (100 - aziendeinailposizionianno.RiduzioneL1472013.Value) / 100;

                            }
                        }

                    }
                }

                // Reset before summing so the total reflects only the current expense rows.
                Dipendente.DetrazioneOneri = 0;
                foreach (var anagraficaoneri in DatiDipendente.rapportilavoro.datianagrafici.anagrafica.anagraficaoneri)
                {
                    // Rows with no expense amount are skipped even if a deduction amount is filled
                    // in.
                    if (anagraficaoneri.ImportoSpesa != null && anagraficaoneri.ImportoSpesa != 0)
                    {
                        // An explicit deduction amount overrides the computed one. Otherwise it is
                        // 19% of the expense rounded to cents, e.g. 250.00 gives 47.50.
                        if (anagraficaoneri.AmmontareDetrazione != null && anagraficaoneri.AmmontareDetrazione != 0)
                            Dipendente.DetrazioneOneri += anagraficaoneri.AmmontareDetrazione.Value;
                        else
                            Dipendente.DetrazioneOneri += Math.Round((decimal)anagraficaoneri.ImportoSpesa.Value * 19 / 100, 2);
                    }
                }

                // Only the farm working days row for this month and year is read. With no such
                // row, FAgricoliGiorniDmag is left unset.
                if(DatiDipendente.giorniagricoli != null)
                  if (DatiDipendente.giorniagricoli.Where(z => z.Anno == anno && z.Mese == mese).Count() > 0)
                    Dipendente.FAgricoliGiorniDmag = DatiDipendente.giorniagricoli.Where(z => z.Anno == anno && z.Mese == mese).FirstOrDefault().GiorniDmag;

                Dipendente.TipoPresenze = DatiDipendente.rapportilavoro.TipoPresenze;

                // The death flag uses the termination date as stored, not any date chosen in the
                // dialog above, and requires Uniemens termination type "4" with the date inside
                // the month.
                if (!FunzioniNumeriche.IsNullOrZero(DatiDipendente.rapportilavoro.DataLicenziamento) &&
                    DatiDipendente.rapportilavoro.TipoLicenziamentoUniemens == "4" &&
                    DatiDipendente.rapportilavoro.DataLicenziamento >=DataInizio &&
                    DatiDipendente.rapportilavoro.DataLicenziamento <=DataFine)
                {
                    Dipendente.swDeceduto = true;
                }

                return Dipendente;
            }
        }
    }
}
