using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using InvioDatiFatture.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaContabilita.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace InvioDatiFatture.DataAccess
{
    /// <summary>
    /// Reads what the invoice-data file needs: the company's activities, customers and suppliers,
    /// firms, VAT sections, the year's foreign countries, the period's entries and the company's
    /// legal representative. Each method opens its own context and returns detached copies.
    /// </summary>
    public class InvioDatiFattureProvider
    {
        /// <summary>The current company's accounting activities, each with its yearly data.</summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            var lista = new ObservableCollection<Aziendeattivita>();
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.aziendeattivita.Include(x => x.aziendeattivitadatiannuali)
                    .Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false)).ToList())
                {
                    var attivita = new Aziendeattivita { Id = item.Id, Codice = item.Codice, Descrizione = item.Descrizione, ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>() };
                    foreach (var anno in item.aziendeattivitadatiannuali)
                    {
                        var datiannuali = new Aziendeattivitadatiannuali();
                        GestioneDB.CopiaProprieta(anno, datiannuali);
                        attivita.ListaEsercizi.Add(datiannuali);
                    }
                    lista.Add(attivita);
                }
            }
            return lista;
        }

        /// <summary>Every customer and supplier, with its registry's codes and whether its data are sent.</summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            var lista = new ObservableCollection<ClientiFornitori>();
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.clifor.Select(x => new { x.Id, x.IdAnagrafica, x.Codice, x.anagrafica.RagionprineVane, x.anagrafica.CodiceFiscale, x.anagrafica.PartitaIva, x.swInvioDatiFatture, x.IdRappresentanteFiscale }).ToList())
                {
                    lista.Add(new ClientiFornitori
                    {
                        Id = item.Id, IdAnagrafica = item.IdAnagrafica, Codice = item.Codice, RagionprineVane = item.RagionprineVane, CodiceFiscale = item.CodiceFiscale,
                        PartitaIva = item.PartitaIva, swInvioDatiFatture = item.swInvioDatiFatture, IdRappresentanteFiscale = item.IdRappresentanteFiscale
                    });
                }
            }
            return new ObservableCollection<ClientiFornitori>(lista.OrderBy(x => x.RagionprineVane));
        }

        /// <summary>The firms by name, after an empty one.</summary>
        public ObservableCollection<Studio> LeggiStudi()
        {
            var lista = new ObservableCollection<Studio> { new Studio() };
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.studio.OrderBy(x => x.anagrafica.RagionprineVane).Select(x => new Studio { Id = x.Id, RagionprineVane = x.anagrafica.RagionprineVane, CodiceFiscale = x.anagrafica.CodiceFiscale }).ToList())
                    lista.Add(item);
            }
            return lista;
        }

        public ObservableCollection<Sezionaliiva> GetSezionali()
        {
            var lista = new ObservableCollection<Sezionaliiva>();
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.sezionaliiva.ToList())
                {
                    var sezionale = new Sezionaliiva();
                    GestioneDB.CopiaProprieta(item, sezionale);
                    lista.Add(sezionale);
                }
            }
            return lista;
        }

        /// <summary>
        /// The foreign countries of the latest year, not after the one asked, that has any; none
        /// when no year has.
        /// </summary>
        public ObservableCollection<ComuniAnno> GetStati(int anno)
        {
            using (var ctx = new LibreriaFilesContext())
            {
                int? annostati = ctx.nazioniintra.Where(x => x.Anno <= anno).Select(x => (int?)x.Anno).Max();
                return new ObservableCollection<ComuniAnno>(ctx.nazioniintra.Where(x => x.Anno == annostati).OrderBy(x => x.Descrizione)
                    .Select(x => new ComuniAnno { Anno = x.Anno, CodiceCatastale = x.CodiceCatastale, Descrizione = x.Descrizione, CodiceIntra = x.CodiceIntra }).ToList());
            }
        }

        /// <summary>
        /// The company's entries registered in the period with a VAT register and a counterparty of
        /// the given type (C customers, F suppliers), each with its VAT lines.
        /// </summary>
        public ObservableCollection<Primanota> GetListaPN(int idazienda, int anno, DateTime datainizio, DateTime datafine, string tiposoggetto)
        {
            var lista = new ObservableCollection<Primanota>();
            using (var ctx = new LibreriaDBContext())
            {
                var q = ctx.primanota.Where(x => x.IdAzienda == idazienda && x.DataRegistrazione.Year == anno && x.DataRegistrazione >= datainizio && x.DataRegistrazione <= datafine
                        && x.TipoContropartita == tiposoggetto && x.Contropartita != null && x.Contropartita != 0 && x.causalicontabili.modellicontabili.RegistroIVA != null && x.causalicontabili.modellicontabili.RegistroIVA != string.Empty)
                    .Select(x => new { pn = x, x.causalicontabili.modellicontabili.RegistroIVA, x.causalicontabili.SezionaleIVA, iva = x.primanotaiva.Select(i => new { rigo = i, i.codiciiva.Aliquota }) });
                foreach (var item in q.ToList())
                {
                    var pn = new Primanota();
                    GestioneDB.CopiaProprieta(item.pn, pn);
                    pn.RegistroIva = item.RegistroIVA;
                    pn.SezionaleIVA = item.SezionaleIVA;
                    pn.ListaIva = new ObservableCollection<Primanotaiva>();
                    foreach (var iva in item.iva)
                    {
                        var pniva = new Primanotaiva();
                        GestioneDB.CopiaProprieta(iva.rigo, pniva);
                        pniva.CodiceIva = pniva.CodiceIva.ToUpper();
                        if (!FunzioniNumeriche.IsNullOrZero(iva.Aliquota)) pniva.Aliquota = iva.Aliquota.Value;
                        pn.ListaIva.Add(pniva);
                    }
                    lista.Add(pn);
                }
            }
            return lista;
        }

        /// <summary>
        /// The company's legal representative: the office with the lowest code from 1 to 12, with
        /// its registry; null when none.
        /// </summary>
        public Aziendecarichprinevani LeggiRappresentante()
        {
            using (var ctx = new LibreriaDBContext())
            {
                var carica = ctx.aziendecarichprinevani.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && x.Carica >= 1 && x.Carica <= 12).OrderBy(x => x.Carica).FirstOrDefault();
                if (carica == null) return null;
                return new Aziendecarichprinevani { Id = carica.Id, Carica = carica.Carica, AnagraficaRappresentante = GestioneAnagraficaProvider.GetAnagrafica(carica.IdAnagrafica) };
            }
        }
    }
}
