using Dmag.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Interface;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Data;

namespace Dmag.DataAccess
{
    public partial class DmagProvider
    {
        ObservableCollection<Aziende> LAziende;

        private ObservableCollection<RapportoLavoroVarianti> GetCaricaDipendenti(int idazienda, int anno)
        {
            DateTime datainizioanno = new DateTime(anno, 1, 1);
            DateTime datafineanno = new DateTime(anno, 12, 31);

            ObservableCollection<RapportoLavoroVarianti> lDatiAggregatiAuto = new ObservableCollection<RapportoLavoroVarianti>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Keeps records still open (no DataLicenziamento) or ended within the year. With
                // anno 2023 a record ended on 2023-12-31 is included; one ended on 2022-12-31 is
                // not. The start date is not checked.
                var r = from c in ctx.rapportilavoro
                        where c.IdAzienda == idazienda && ((c.DataLicenziamento == null) || (c.DataLicenziamento >= datainizioanno && c.DataLicenziamento <= datafineanno))
                        select new RapportoLavoroVarianti
                        {
                            Id = c.Id,
                            IdRapportoLavoro = c.anagrafica.Id,
                            Progressivo = c.ProgressivoAssunzione,
                            RagionprineVane = c.anagrafica.RagionprineVane,
                            CodiceFiscale = c.anagrafica.CodiceFiscale,
                            DataNascita = c.anagrafica.DataNascita,
                        };

                // Distinct runs in the database over the projected fields, so duplicate rows from
                // one employment collapse; ordering is by tax code.
                foreach (var el in r.OrderBy(z => z.CodiceFiscale).Distinct())
                {
                    RapportoLavoroVarianti res = new RapportoLavoroVarianti();
                    // Each row is copied into a fresh object before being added to the returned
                    // collection.
                    GestioneDB.CopiaProprieta(el, res);
                    lDatiAggregatiAuto.Add(res);
                }
            }

            return lDatiAggregatiAuto;
        }

        public ObservableCollection<Aziende> CaricaAziende()
        {
            // Returns the field as is; it is not loaded here, so it may be null.
            return LAziende;
        }

        public ObservableCollection<Studio> CaricaStudio()
        {
            return GetStudio();
        }

        public ObservableCollection<int> CaricaAziendeAttivita(int idazienda, int idaziendaente)
        {
            return GetAziendeAttivita(idazienda, idaziendaente);
        }

        public ObservableCollection<RapportoLavoroVarianti> CaricaRapportoLavoroVarianti(int idaziendeattivita, string tipodenuncia, DateTime iniziotrimestere, DateTime finetrimestre)
        {
            return GetRapportoLavoroVarianti(idaziendeattivita, tipodenuncia, iniziotrimestere, finetrimestre);
        }

        public ObservableCollection<Cedolini> CaricaCedolini(int idrapportolavorovarianti, int meseinizio, int mesefine)
        {
            return GetCaricaCedolini(idrapportolavorovarianti, meseinizio, mesefine);
        }

        public ObservableCollection<SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {
            //Selezioni Anagrafiche mergiate ai selezioniAnagraficheDettaglio
            ObservableCollection<SelezioniAnagrafiche> lselezioni = GetSelezioniAnagrafiche();

            ObservableCollection<SelezioniAnagrafiche> l = new ObservableCollection<SelezioniAnagrafiche>();

            // Records with IdSelezioniAnagrafiche 0 are the selection headers; each gets an empty
            // member list so the second pass can append to it.
            foreach (var record in lselezioni.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                record.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                l.Add(record);
            }

            // Nonzero rows are members pointing at their header's Id. Headers must all be
            // collected first, otherwise a member seen before bridator header would be dropped. A
            // member whose header is absent is skipped by the null-conditional; a null
            // IdAnagrafica throws on .Value.
            foreach (var record in lselezioni.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                SelezioniAnagrafiche? r = l.Where(z => z.Id == record.IdSelezioniAnagrafiche).FirstOrDefault();

                r?.SelezioniAnagraficheDettaglio.Add(record.IdAnagrafica.Value);
            }

            return l;
        }

        public ObservableCollection<RapportoLavoroVarianti> CaricaDipendenti(int idazienda, int anno)
        {
            return GetCaricaDipendenti(idazienda, anno);
        }
    }
}
