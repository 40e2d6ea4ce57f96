using CalcoliMensili.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Linq;
using System.Collections.ObjectModel;
using CalcoliMensili.Class;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        internal ObservableCollection<Tributi> CaricaAltroErario(int idazienda, int mese, int anno)
        {
            decimal ritenuta;
            var listatributi = new ObservableCollection<Tributi>();
            using (var t = new LibreriaDBContext())
            {
                var listaelementi = t.tributi.Include("tributiutilizzo").Where(x => x.IdAzienda == idazienda && x.Anno == anno && x.Mese == mese && x.Tipo == "E" && x.Provenienza != "P" && x.TipoImporto == "D");
                foreach (var item in listaelementi)
                {
                    // Substring throws when Codice is shorter than two characters. Only codes
                    // starting with 10, 38, 40, 42 or 47 go on; any other prefix skips to the next
                    // entry.
                    switch (item.Codice.Substring(0, 2))
                    {
                        case "10":
                            break;
                        case "38":
                            break;
                        case "40":
                            break;
                        case "42":
                            break;
                        case "47":
                            break;
                        default:
                            continue;
                    }
                    // The residue is the amount minus everything already used: 100 with uses of 30
                    // and 20 leaves 50.
                    ritenuta = item.Importo - item.tributiutilizzo.Select(s => s.Importo).Sum();
                    // Entries fully used or used beyond their amount are left out.
                    if (ritenuta > 0)
                    {

                        var single = new Tributi();
                        single.Id = item.Id;
                        single.Codice = item.Codice;
                        single.Importo = ritenuta;
                        single.TipoImporto = item.TipoImporto;

                        listatributi.Add(single);
                    }
                }
            }
            return listatributi;
        }


        internal Settoricontributi GetSettoreContributivo(int idsettore, int anno, int mese)
        {
            // The rate valid for the month is the latest one starting on or before bridator first day.
            // With rates from January and July, month 5 picks January.
            DateTime decorrenza = new DateTime(anno, mese, 1);
            var settore = new Settoricontributi();
            using (var t = new LibreriaDBContext())
            {
                var itemsettore = t.settoricontributi.Where(x => x.IdSettore == idsettore && x.Decorrenza <= decorrenza).OrderByDescending(z => z.Decorrenza).FirstOrDefault();
                if (itemsettore != null)
                    GestioneDB.CopiaProprieta(itemsettore, settore);
            }
            // When no rate starts on or before that date, an empty object comes back, not null.
            return settore;
        }

        internal ObservableCollection<Tributi> LeggiCreditiResidui(Tributi itemcorrente)
        {
            var lista = new ObservableCollection<Tributi>();
            using (var t = new LibreriaDBContext())
            {
                // Only credits from earlier months of the same year with the same code are read,
                // never the current entry itself.
                var tributi = t.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe").Include("tributiutilizzo.tributi1").Where(x => x.IdAzienda == itemcorrente.IdAzienda && x.Anno == itemcorrente.Anno && x.Codice == itemcorrente.Codice && x.Mese < itemcorrente.Mese && x.Id != itemcorrente.Id && x.TipoImporto != "D");
                foreach (var item in tributi)
                {
                    // A credit with no usage collection counts as fully available.
                    if (item.tributiutilizzo == null || item.tributiutilizzo.Select(s => s.Importo).Sum() < item.Importo)
                    {
                        var lsnew = new Tributi();
                        GestioneDB.CopiaProprieta(item, lsnew);
                        if (item.tributiutilizzo != null)
                            lsnew.Importo -= item.tributiutilizzo.Select(s => s.Importo).Sum();
                        lista.Add(lsnew);
                    }
                }
            }
            return lista;
        }

        internal void correggicittadinanza(Anagrafica anagrafica)
        {
            using (var t = new LibreriaDBContext())
            {
                // First throws if the person's row is missing.
                var an = t.anagrafica.First(x => x.Id == anagrafica.Id);
                // The stored citizenship must parse as an Int16 matching a nation's CodiceIstat,
                // or this throws; the cadastral code then replaces it.
                an.Cittadinanza = RicercaComuneProvider.GetNazioni().First(x => x.CodiceIstat == Convert.ToInt16(anagrafica.Cittadinanza)).CodiceCatastale;
                GestioneDB.Salvadati(t);
            }
        }
    }
}
