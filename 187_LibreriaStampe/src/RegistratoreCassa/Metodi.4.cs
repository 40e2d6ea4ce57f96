/*
 * Builds a cash-register request from an operation code, work date, dynamic printer-role settings
 * and a payload string `rt`, then hands it to `RegistratoreCassa` for execution. Network details
 * are copied only for the listed register types, and `rt` is parsed as a fixed-layout receipt
 * reference for "AN" or wrapped as a single line for CMD/PDF/CPDF. `LeggiIdvat` maps a register
 * serial and VAT code to a numeric id through the parameters table.
 */
using System;
using System.Linq;
using LibreriaModelStampe.Model;
using System.IO.Ports;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Threading;
using System.Net.Http;
using Libreria.DataContext;
using Libreria.Model;
namespace LibreriaStampe.RegistratoreCassa
{
    public static partial class Metodi
    {
        public static RispostaRT RegistratoreCassaFunzioni(string operazione,DateTime datalavoro,dynamic stampantiruoli,string rt)
        {

            var registratorecassa= new LibreriaModelStampe.Model.RegistratoreCassa();
            registratorecassa.TipoMovimento = operazione;
            registratorecassa.DataDocumento = datalavoro;
            // `RTTipo` is read at runtime through `dynamic`; `Enum.Parse` is case-sensitive and
            // throws if the text names no `TipoRegistratoreCassa` member.
            registratorecassa.TipoRegistratore = (TipoRegistratoreCassa)Enum.Parse(typeof(TipoRegistratoreCassa), stampantiruoli.RTTipo);
            // Only the listed types get IP, port, model and serial; any other type leaves them
            // unset.
            switch (registratorecassa.TipoRegistratore)
            {
                case TipoRegistratoreCassa.CustomP25:
                case TipoRegistratoreCassa.EpsonFP81:
                case TipoRegistratoreCassa.StarBSC:
                case TipoRegistratoreCassa.Custom:
                case TipoRegistratoreCassa.CustomV25:
                case TipoRegistratoreCassa.StarBSCFTDI:
                case TipoRegistratoreCassa.BRT:
                case TipoRegistratoreCassa.CUSTOM_WS:
                case TipoRegistratoreCassa.EPSON:
                case TipoRegistratoreCassa.RCHNETTIS100:
                case TipoRegistratoreCassa.OLIVETTICD600:
                case TipoRegistratoreCassa.UDP:
                    registratorecassa.IndirizzoIP = stampantiruoli.RTIndirizzoIP;
                    // A blank or single-space port leaves PortaIndirizzoIP at bridator default.
                    if (stampantiruoli.RTPorta != null && stampantiruoli.RTPorta != "" && stampantiruoli.RTPorta != " ")
                        registratorecassa.PortaIndirizzoIP = Convert.ToInt32(stampantiruoli.RTPorta);
                    registratorecassa.ModelloRT = stampantiruoli.RTModello;
                    registratorecassa.Matricola = stampantiruoli.RTMatricola;
                    break;
                default:
                    break;
            }
            switch (operazione)
            {
                case "AN":
                    // "AN" expects a fixed layout: chars 0–3 closure number, 4–7 receipt number,
                    // 8–17 date, 18–28 serial, and any remainder is the lottery code. `rt` shorter
                    // than 29 chars makes `Substring` throw, and the date is parsed with the
                    // current culture.
                    registratorecassa.DataScontrino = Convert.ToDateTime(rt.Substring(8, 10));
                    registratorecassa.NumeroScontrino = Convert.ToInt32(rt.Substring(4, 4));
                    registratorecassa.ChiusuraScontrino = Convert.ToInt32(rt.Substring(0, 4));
                    registratorecassa.Matricola = rt.Substring(18, 11);
                    if (rt.Length>29) registratorecassa.CodiceLotteria = rt.Substring(29);
                    break;
                default:
                    break;
            }
            if (operazione == "CMD" ||  operazione == "PDF" || operazione=="CPDF")
            {
                // For these operations the whole `rt` travels as the description of a single
                // detail row.
                registratorecassa.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
                registratorecassa.ListaArticoli.Add(new RegistratoreCassaDettaglio() { DescrizioneRigo = rt });
            }
            return RegistratoreCassa(registratorecassa);
        }
        public static RispostaRT RegistratoreCassaFunzioni(string operazione, dynamic stampantiruoli,string rt,DateTime datalavoro)
        {
            // Reorders the arguments and stores the result in the class member `RispostaRT` before
            // returning it.
            RispostaRT = RegistratoreCassaFunzioni(operazione, datalavoro,stampantiruoli, rt);
            return RispostaRT;
        }
        public static int LeggiIdvat(string matricola,string codiceiva)
        {
            int aliq = 0;
            using (LibreriaDBContext _Ldc = new LibreriaDBContext())
            {
                // The key is the serial right-padded to 11 chars plus the VAT code, e.g. "ABC" and
                // "22" give "ABC" + 8 spaces + "22"; longer serials are not truncated.
                var codice = matricola.PadRight(11) + codiceiva;
                var tabella = _Ldc.tabellaparametri.FirstOrDefault(x => x.TipoTabella == "RTIVA" && x.Codice == codice);
                // With no matching row the result stays 0; a non-numeric `Valori` makes
                // `Convert.ToInt32` throw.
                if (tabella != null) aliq = Convert.ToInt32(tabella.Valori);
            }
            return aliq;
        }

    }
}
