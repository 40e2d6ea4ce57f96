using System;
using System.Data.SqlTypes;
using System.Linq;
using System.Windows.Forms;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using Libreria;
using LibreriaModelStampe.Model;
using System.Windows.Controls.Primitives;
using System.Net.NetworkInformation;

namespace LibreriaStampe.RegistratoreCassa
{
    //Funzioni per il pilotaggio di registratori di cassa
    //dei comandi specifici di stampa
    //comuni a tutti i modelli di apparecchiature

    public static partial class Metodi
    {
        //Accorpa i reparti degli articoli per avere una riga sola per reparto
        private static ObservableCollection<RegistratoreCassaDettaglio> AccorpaReparto(ObservableCollection<RegistratoreCassaDettaglio> listaArticoli)
        {
            ObservableCollection<RegistratoreCassaDettaglio> ListaArticoliAccorpata = new ObservableCollection<RegistratoreCassaDettaglio>();
            // A null list returns an empty collection.
            if (listaArticoli != null)
            {
                foreach (RegistratoreCassaDettaglio articolo in listaArticoli)
                {
                    switch (articolo.TipoRigo)
                    {
                        case "C":
                            break;
                        default:
                            // A zero department is moved to department 1 before grouping, so
                            // unassigned items merge with department 1. This also changes the
                            // caller's item.
                            if (articolo.RepartoIva == 0) articolo.RepartoIva = 1;
                            RegistratoreCassaDettaglio TestReparto = ListaArticoliAccorpata.FirstOrDefault(x => x.RepartoIva == articolo.RepartoIva);
                            if (TestReparto == null)
                            {
                                TestReparto = new RegistratoreCassaDettaglio();
                                TestReparto.RepartoIva = articolo.RepartoIva;
                                TestReparto.DescrizioneRigo = ("Reparto " + Convert.ToString(articolo.RepartoIva));
                                // The merged line counts as one piece, so PrezzoUnitario and
                                // Totale always stay equal.
                                TestReparto.Quantita = 1;

                                ListaArticoliAccorpata.Add(TestReparto);
                            }
                            // Rows of type R or H are subtracted from their department, and every
                            // other row is added. A department can therefore end with a zero or
                            // negative total.
                            if (articolo.TipoRigo == "R" || articolo.TipoRigo == "H")
                            {
                                TestReparto.PrezzoUnitario -= articolo.Totale;
                                TestReparto.Totale -= articolo.Totale;
                            }
                            else
                            {
                                TestReparto.PrezzoUnitario += articolo.Totale;
                                TestReparto.Totale += articolo.Totale;
                            }

                            break;
                    }

                }
            }
            return ListaArticoliAccorpata;
        }

        //Incrementa i totali per codice IVA con gli articoli presenti
        private static void AggiungiIvaScontrino(Dictionary<string, decimal> listatotaliiva, string codiceiva, decimal totale)
        {
            // A missing code starts at 0, so repeated codes accumulate.
            if (!listatotaliiva.ContainsKey(codiceiva))
                listatotaliiva.Add(codiceiva, 0);
            decimal sommaiva;
            listatotaliiva.TryGetValue(codiceiva, out sommaiva);
            sommaiva = sommaiva + totale;
            listatotaliiva[codiceiva] = sommaiva;
        }

        //Fornisce il codice IVA associato al reparto di un articolo
        private static string PrendiCodiceIva(int repartoIva)
        {
            string codiceiva = "B";
            // Department 0 skips the lookup and keeps code "B".
            if (repartoIva != 0)
                codiceiva = Libreria.Varie.CodiceIvaScontrino(repartoIva);

            return codiceiva;
        }



        //Aggiunge una riga stampa allo scontrino
        //semplice riga
        private static void AggiungiRigaScontrino(string rigo)
        {
            RigheScontrino.Add(new Scontrini { Rigo = rigo });
        }

        //Aggiunge una riga stampa allo scontrino
        //descrizione e prezzo calcolato al lato destro
        private static void AggiungiRigaScontrino(string descrizione, decimal importo)
        {
            // The description takes 33 chars, then a space, then a 10-char amount, giving 44 in
            // all. PadLeft never truncates, so larger amounts widen the line.
            string rigo = Libreria.FunzioniStringhe.PadRight(descrizione, 33) + " " + importo.ToString("######0.00").PadLeft(10);
            RigheScontrino.Add(new Scontrini { Rigo = rigo });
        }

        //Aggiunge una riga stampa allo scontrino
        //Conteggio totale IVA
        private static void AggiungiRigaScontrino(string descrizione, decimal importo, string codiceiva)
        {
            // The amount is printed without bridator sign, and a trailing "-" or space follows it. For
            // example, -5.5 gives "5.50-" right-aligned in 10 chars, then the VAT code.
            string rigo = Libreria.FunzioniStringhe.PadRight(descrizione, 31) + " " + System.Math.Abs(importo).ToString("######0.00").PadLeft(10);
            if (importo < 0)
                rigo += "-";
            else
                rigo += " ";
            rigo += codiceiva;

            RigheScontrino.Add(new Scontrini { Rigo = rigo });
        }

        private static void AggiungiRigaScontrino(string rigo, bool swcentrato)
        {
            if (swcentrato == false)
                RigheScontrino.Add(new Scontrini { Rigo = rigo });
            else
            {
                if (rigo.Length < 43)
                    rigo = rigo.PadLeft(((44 - rigo.Length) / 2) + rigo.Length);
                RigheScontrino.Add(new Scontrini { Rigo = rigo });
            }
        }

        //Definisce la testata dei comandi Epson
        private static void TestataEpson()
        {
            ComandiRegistratore.Add("<s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\">");
            ComandiRegistratore.Add("<s:Body>");
        }

        //Definisce il piede dei comandi Epson
        private static void PiedeEpson()
        {
            // This closes, in reverse order, the elements opened by TestataEpson.
            ComandiRegistratore.Add("</s:Body>");
            ComandiRegistratore.Add("</s:Envelope>");
        }

        //Definisce la testata dei comandi WS
        private static void TestataCustomWS()
        {
            ComandiRegistratore.Add("<?xml version=\"1.0\" encoding=\"utf-8\"?>");
        }


        //Funzioni richiamate da altri progetti
        //Parametri 
        //Codice che individua la funzione richiesta
        //datalavoro //Data oggi ed i seguenti dati
        //operatore //token //modello misuratore fiscale //ip indirizzo //praticabile
        //misuratore fiscale
        public static void RegistratoreCassaFunzioni(string operazione, DateTime datalavoro, dynamic stampantiruoli)
        {
            RegistratoreCassaFunzioni(operazione, datalavoro, stampantiruoli, "");
        }



    }
}
