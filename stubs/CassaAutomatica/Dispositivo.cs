// Stand-in for the automatic cash machine (the device, chosen by TipoCassaAutomatica in the hotel
// settings, that takes the cash payments at the desk). No device is attached here: the session can
// be opened and closed, and every payment is refused, so the caller stops as it does when the
// device fails to collect.
using System;

namespace CassaAutomatica
{
    public static class Dispositivo
    {
        public const string NonCollegato = "Cassa automatica non collegata";

        /// <summary>Type of the open device, or null when none is open.</summary>
        public static string TipoAperto { get; private set; }

        public static void Apri(string tipo)
        {
            TipoAperto = tipo;
        }

        public static void Chiudi()
        {
            TipoAperto = null;
        }

        /// <summary>Sets the operators' permissions on the device: refused, there is no device.</summary>
        public static bool Permessi(string tipo, out string errore)
        {
            errore = NonCollegato;
            return false;
        }

        /// <summary>Collects the amount: refused, there is no device.</summary>
        public static bool Pagamento(decimal importo, out string errore)
        {
            errore = NonCollegato;
            return false;
        }
    }
}
