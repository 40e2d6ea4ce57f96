/*
 * Reads selections, studios and companies from a LibreriaDBContext and carries one company's
 * yearly records over into the next year. CaricaSelezioniAnagrafiche groups the flat rows returned
 * by GetSelezioniAnagrafiche into headers with their lists of anagrafica ids. GetStudio and
 * CaricaAziende join their tables with anagrafica to add names and tax codes. ChiusuraAzienda
 * copies the old year's rows for three kinds of yearly data, clears some fields on the copies,
 * queues them on one context and writes them with a single SaveChanges call, returning a text log
 * of what it copied.
 */
using ChiusureAnnuali.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace ChiusureAnnuali.DataAccess
{
    public partial class ChiusureAnnualiProvider
    {
        public ChiusureAnnualiProvider()
        {
        }

        /// <summary>
        /// Rows with IdSelezioniAnagrafiche 0 are headers, and any other row is a detail that
        /// points to a header's Id. Example: header Id 5 with details (5, anagrafica 10) and (5,
        /// anagrafica 11) gives header 5 with SelezioniAnagraficheDettaglio [10, 11].
        /// </summary>
        public ObservableCollection<SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {
            ObservableCollection<SelezioniAnagrafiche> selezioni = GetSelezioniAnagrafiche(); ;
            ObservableCollection<SelezioniAnagrafiche> output = new ObservableCollection<SelezioniAnagrafiche>();

            // Headers are collected first so the detail loop can find them in output, and each
            // gets a new empty list for the details to be added to.
            foreach (SelezioniAnagrafiche _selezione in selezioni.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                _selezione.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                output.Add(_selezione);
            }

            foreach (SelezioniAnagrafiche _selezione in selezioni.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                // A detail whose header Id is not among the headers is dropped without notice.
                SelezioniAnagrafiche selezione = output.FirstOrDefault(z => z.Id == _selezione.IdSelezioniAnagrafiche);
                if (selezione != null) selezione.SelezioniAnagraficheDettaglio.Add((int)_selezione.IdAnagrafica);
            }

            return output;
        }

        private ObservableCollection<SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            // Creates a new context and lets GestioneDB.CaricaDati map selezionianagrafiche rows
            // into SelezioniAnagrafiche models.
            return GestioneDB.CaricaDati<SelezioniAnagrafiche, Libreria.Model.selezionianagrafiche>(new LibreriaDBContext());
        }

        public ObservableCollection<ChiusureAnnuali.Model.Studio> GetStudio()
        {
            ObservableCollection<ChiusureAnnuali.Model.Studio> output = new ObservableCollection<ChiusureAnnuali.Model.Studio>();
            output.Clear();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Inner join, so a studio with no matching anagrafica row is left out. The query
                // runs while the loop enumerates it, inside the using block.
                var elenco = ctx.studio.Join(ctx.anagrafica, studio => studio.IdAnagrafica, anagrafica => anagrafica.Id, (studio, anagrafica) => new { studio, anagrafica });
                foreach (var studio in elenco)
                {
                    ChiusureAnnuali.Model.Studio _studio = new ChiusureAnnuali.Model.Studio();
                    // Copies the properties the two types share, then sets Id and the name and
                    // fiscal code from the joined rows.
                    GestioneDB.CopiaProprieta<Libreria.Model.studio, ChiusureAnnuali.Model.Studio>(studio.studio, _studio);
                    _studio.Id = studio.studio.Id;
                    _studio.RagionprineVane = studio.anagrafica.RagionprineVane;
                    _studio.CodiceFiscale = studio.anagrafica.CodiceFiscale;
                    output.Add(_studio);
                }
                return output;
            }
        }


        public ObservableCollection<ChiusureAnnuali.Model.Aziende> CaricaAziende(int? codicestudio)
        {
            ObservableCollection<ChiusureAnnuali.Model.Aziende> output = new ObservableCollection<ChiusureAnnuali.Model.Aziende>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The projection reads only Id, Studio and Codice from aziende, and the filter is
                // part of the database query.
                var elenco = ctx.aziende
                       .Join(ctx.anagrafica, aziende => aziende.IdAnagrafica, anagrafica => anagrafica.Id,
                       (aziende, anagrafica) => new { aziende = new { aziende.Id, aziende.Studio, aziende.Codice }, anagrafica })
                       .Where(x => codicestudio == null || x.aziende.Studio == codicestudio);

                foreach (var azienda in elenco)
                {
                    ChiusureAnnuali.Model.Aziende _azienda = new Model.Aziende();
                    _azienda.Id = azienda.aziende.Id;
                    _azienda.Codice = azienda.aziende.Codice;
                    _azienda.RagionprineVane = azienda.anagrafica.RagionprineVane;
                    _azienda.CodiceFiscale = azienda.anagrafica.CodiceFiscale;
                    _azienda.PartitaIva = azienda.anagrafica.PartitaIva;
                    // When DescrizioneInterna is null or empty, the business name is used in its
                    // place.
                    if (string.IsNullOrEmpty(azienda.anagrafica.DescrizioneInterna)) _azienda.DescrizioneInterna = azienda.anagrafica.RagionprineVane; else _azienda.DescrizioneInterna = azienda.anagrafica.DescrizioneInterna;
                    _azienda.IdAnagrafica = azienda.anagrafica.Id;
                    output.Add(_azienda);
                }
            }
            return output;
        }

        /// <summary>
        /// The year is cast to short, and the next year is that value plus one. Example: 2023
        /// copies rows of 2023 into new rows for 2024. For each owner, rows are copied only when
        /// that owner has no row for the new year yet.
        /// </summary>
        internal string ChiusuraAzienda(int idazienda, int annocorrente)
        {
            short annovecchio = (short)annocorrente;
            short annonuovo = (short)(annovecchio + 1);

            string annotazioni = string.Empty;

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                aziende azienda = ctx.aziende.FirstOrDefault(x => x.Id == idazienda);

                ObservableCollection<Model.Aziendedatiannuali> aziendedatiannuali = new ObservableCollection<Model.Aziendedatiannuali>();
                // The new-year check looks only at rows already loaded. Copies collected in this
                // loop do not count, so two old-year rows and no new-year row give two copies.
                foreach (var ada in azienda.aziendedatiannuali.Where(x => x.Anno == annovecchio))
                {
                    if (azienda.aziendedatiannuali.FirstOrDefault(x => x.Anno == annonuovo) == null)
                    {
                        ChiusureAnnuali.Model.Aziendedatiannuali _aada = new ChiusureAnnuali.Model.Aziendedatiannuali();
                        // Old rows go into a model object here and back into a new entity further
                        // down, so the source entity is left unchanged.
                        GestioneDB.CopiaProprieta<Libreria.Model.aziendedatiannuali, ChiusureAnnuali.Model.Aziendedatiannuali>(ada, _aada);
                        _aada.Anno = annonuovo;
                        // The new year starts with no INAIL advance amount.
                        _aada.ImportoAnticipatoInail = null;
                        aziendedatiannuali.Add(_aada);
                        annotazioni += "   Duplicazione dati annuali azienda" + Environment.NewLine;
                    }
                };

                // The new entities are only queued for insert. Nothing is written until
                // SaveChanges at the end.
                foreach (ChiusureAnnuali.Model.Aziendedatiannuali aziendedatiannuale in aziendedatiannuali)
                {
                    Libreria.Model.aziendedatiannuali _nuovo = new Libreria.Model.aziendedatiannuali();
                    Libreria.GestioneDB.CopiaProprieta<ChiusureAnnuali.Model.Aziendedatiannuali, Libreria.Model.aziendedatiannuali>(aziendedatiannuale, _nuovo);
                    ctx.aziendedatiannuali.Add(_nuovo);
                }

                ObservableCollection<Model.Aziendeattivitadatiannuali> aziendadetAttivitaAnnuale = new ObservableCollection<ChiusureAnnuali.Model.Aziendeattivitadatiannuali>();
                // The new-year check is made for each activity, so an activity that already has
                // next-year data does not stop the others from being copied.
                foreach (var aad in azienda.aziendeattivita)
                {
                    foreach (var aada in aad.aziendeattivitadatiannuali.Where(x => x.Anno == annovecchio))
                    {
                        if (aad.aziendeattivitadatiannuali.FirstOrDefault(x => x.Anno == annonuovo) == null)
                        {
                            ChiusureAnnuali.Model.Aziendeattivitadatiannuali _aada = new ChiusureAnnuali.Model.Aziendeattivitadatiannuali();
                            GestioneDB.CopiaProprieta<Libreria.Model.aziendeattivitadatiannuali, ChiusureAnnuali.Model.Aziendeattivitadatiannuali>(aada, _aada);
                            _aada.Anno = annonuovo;
                            // The first-year, intra first-year, opening-done and closing-done
                            // markers are cleared on the copy.
                            _aada.PrimoAnnoContabilitaPressoTerzi = null;
                            _aada.IntraPrimoAnno = null;
                            _aada.AperturaEffettuata = null;
                            _aada.ChiusuraEffettuata = null;
                            aziendadetAttivitaAnnuale.Add(_aada);
                            annotazioni += "   Duplicazione dati annuali attività " + aad.Descrizione + Environment.NewLine;

                        }
                    };

                }
                foreach (ChiusureAnnuali.Model.Aziendeattivitadatiannuali aziendadetAttivitaAnnuali in aziendadetAttivitaAnnuale)
                {
                    Libreria.Model.aziendeattivitadatiannuali _nuovo = new Libreria.Model.aziendeattivitadatiannuali();
                    Libreria.GestioneDB.CopiaProprieta<ChiusureAnnuali.Model.Aziendeattivitadatiannuali, Libreria.Model.aziendeattivitadatiannuali>(aziendadetAttivitaAnnuali, _nuovo);
                    ctx.aziendeattivitadatiannuali.Add(_nuovo);
                }

                ObservableCollection<Model.Aziendeinailposizionianno> aziendadetInailposizionianno = new ObservableCollection<ChiusureAnnuali.Model.Aziendeinailposizionianno>();
                // INAIL positions follow the same pattern, and both the advance amount and the
                // estimated amount start empty in the new year.
                foreach (var aip in azienda.aziendeinailposizioni)
                {
                    foreach (var aipa in aip.aziendeinailposizionianno.Where(x => x.Anno == annovecchio))
                    {
                        if (aip.aziendeinailposizionianno.FirstOrDefault(x => x.Anno == annonuovo) == null)
                        {
                            ChiusureAnnuali.Model.Aziendeinailposizionianno _aada = new ChiusureAnnuali.Model.Aziendeinailposizionianno();
                            GestioneDB.CopiaProprieta<Libreria.Model.aziendeinailposizionianno, ChiusureAnnuali.Model.Aziendeinailposizionianno>(aipa, _aada);
                            _aada.Anno = annonuovo;
                            _aada.ImportoAnticipato = null;
                            _aada.ImportoPresunto = null;
                            aziendadetInailposizionianno.Add(_aada);
                            annotazioni += "   Duplicazione dati annuali posizione INAIL " + aip.Descrizione + Environment.NewLine;
                        }
                    }
                }

                foreach (ChiusureAnnuali.Model.Aziendeinailposizionianno aziendedetInaioplizioneAnno in aziendadetInailposizionianno)
                {
                    Libreria.Model.aziendeinailposizionianno _nuovo = new Libreria.Model.aziendeinailposizionianno();
                    Libreria.GestioneDB.CopiaProprieta<ChiusureAnnuali.Model.Aziendeinailposizionianno, Libreria.Model.aziendeinailposizionianno>(aziendedetInaioplizioneAnno, _nuovo);
                    ctx.aziendeinailposizionianno.Add(_nuovo);
                }

                // All three sets are written in this one call. If nothing was queued, no rows are
                // inserted.
                ctx.SaveChanges();
            }
            // Each copied row adds one indented line, so an empty string means nothing was copied.
            return annotazioni;
        }
    }
}
