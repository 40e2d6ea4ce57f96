using System;
using System.Collections;
using System.Text.RegularExpressions;

namespace Prenotazioni.Stampe
{
    /// <summary>
    /// Reads the values of a print's data by the names that its sheet gives: a property name, or
    /// a dotted path (Cliente.RagionprineVane); "{Nome}" or "{Nome:formato}" in a text.
    /// </summary>
    public class Reflection
    {
        /// <summary>The value at the path, or null when a step is missing or null.</summary>
        public object Valore(object dati, string campo)
        {
            object valore = dati;
            foreach (var nome in campo.Split('.'))
            {
                if (valore == null) return null;
                var proprieta = valore.GetType().GetProperty(nome.Trim());
                if (proprieta == null) return null;
                valore = proprieta.GetValue(valore);
            }
            return valore;
        }

        public string Testo(object dati, string campo, string formato)
        {
            var valore = Valore(dati, campo);
            if (valore == null) return string.Empty;
            if (!string.IsNullOrEmpty(formato) && valore is IFormattable formattabile) return formattabile.ToString(formato, null);
            return valore.ToString();
        }

        /// <summary>The list at the path, or none.</summary>
        public IEnumerable Elenco(object dati, string campo)
        {
            return Valore(dati, campo) as IEnumerable ?? Array.Empty<object>();
        }

        /// <summary>Replaces each {Campo} or {Campo:formato} of the text with its value.</summary>
        public string Sostituisci(object dati, string testo)
        {
            return Regex.Replace(testo ?? string.Empty, @"\{([A-Za-z0-9_.]+)(?::([^}]*))?\}", m => Testo(dati, m.Groups[1].Value, m.Groups[2].Value));
        }
    }
}
