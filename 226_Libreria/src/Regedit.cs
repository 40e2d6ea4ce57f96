/*
 * Reads and writes values in any of five registry hives. Reads go through leggichiave, which on a
 * 64-bit OS rewrites keys under SOFTWARE\ to SOFTWARE\Wow6432Node unless the 32 variant skips it.
 * It opens the hive in the 64-bit view on a 64-bit OS and in the 32-bit view otherwise, and
 * returns null for any failure or empty value. ScriviChiave always applies the same rewrite,
 * creates the key when it is missing, and reports through its bool whether SetValue succeeded.
 * ChiaveRegistro builds a key path from the current directory.
 */
using Microsoft.Win32;
using System;
using System.IO;
using System.Security.AccessControl;

namespace Libreria
{
    public static class Regedit
    {
        /// <summary>
        /// The last three names reuse the values of CurrentUser and LocalMachine, so the switches
        /// in this class treat them exactly like those members.
        /// </summary>
        public enum TipoRegistro
        {
            LocalMachine,
            CurrentUser,
            ClassesRoot,
            CurrentConfig,
            Users,
            /// <summary>The current user's hive, as CurrentUser.</summary>
            chkcurrent = CurrentUser,
            /// <summary>The current user's hive, as CurrentUser.</summary>
            HKCU = CurrentUser,
            /// <summary>The local machine's hive, as LocalMachine.</summary>
            chklm = LocalMachine
        }
        /// <summary>
        /// Restituisce il valore del registro di sistema
        /// </summary>
        /// <param name="registro">Tipo di registro (HKeyLocalMachine ,HKeyCurrentUser, HKeyClassesRoot, HKeyCurrentConfig, HKeyUsers)</param>
        /// <param name="chiave">Nome della chiave</param>
        /// <param name="nomevalore">Nome del valore</param>
        /// <returns>Valore del campo del registro di sistema</returns>
        public static object LeggiChiave32(TipoRegistro registro, string chiave, string nomevalore)
        {
            // Passing true skips the Wow6432Node rewrite, so the key path is opened as given.
            return leggichiave(registro, chiave, nomevalore, true);
        }

        /// <summary>
        /// Restituisce il valore del registro di sistema
        /// </summary>
        /// <param name="registro">Tipo di registro (HKeyLocalMachine ,HKeyCurrentUser, HKeyClassesRoot, HKeyCurrentConfig, HKeyUsers)</param>
        /// <param name="chiave">Nome della chiave</param>
        /// <param name="nomevalore">Nome del valore</param>
        /// <returns>Valore del campo del registro di sistema</returns>
        public static object LeggiChiave(TipoRegistro registro, string chiave, string nomevalore)
        {
            // The null default lets leggichiave apply the Wow6432Node rewrite on a 64-bit OS.
            return leggichiave(registro, chiave, nomevalore);
        }

        private static object leggichiave(TipoRegistro registro, string chiave, string nomevalore, bool? swforza32 = null)
        {
            // Null and false are handled alike; only true turns the rewrite off.
            if (swforza32 == null || swforza32 == false)
            {
                // Substring(8) drops the eight letters of SOFTWARE and keeps the backslash, so
                // SOFTWARE\Acme\App becomes SOFTWARE\Wow6432Node\Acme\App. ToUpper makes the
                // prefix test case-insensitive.
                if (Environment.Is64BitOperatingSystem && chiave.ToUpper().StartsWith("SOFTWARE\\")) chiave = "SOFTWARE\\Wow6432Node" + chiave.Substring(8);
            }

            RegistryKey reg = null;
            try
            {
                switch (registro)
                {
                    case TipoRegistro.LocalMachine:
                        // The view depends only on the OS, not on the bitness of the running
                        // process, so on a 64-bit OS the 32-bit data is reached only through the
                        // Wow6432Node path.
                        if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry64);
                        else reg = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32);
                        // OpenSubKey returns null when the key does not exist; ExecuteKey asks
                        // only for read access.
                        reg = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.ExecuteKey);
                        break;
                    case TipoRegistro.CurrentUser:
                        if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.CurrentUser, RegistryView.Registry64);
                        else reg = RegistryKey.OpenBaseKey(RegistryHive.CurrentUser, RegistryView.Registry32);
                        // Every hive case repeats the same pattern: pick the view, then open the
                        // subkey.
                        reg = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.ExecuteKey);
                        break;
                    case TipoRegistro.ClassesRoot:
                        if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.ClassesRoot, RegistryView.Registry64);
                        else reg = RegistryKey.OpenBaseKey(RegistryHive.ClassesRoot, RegistryView.Registry32);
                        reg = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.ExecuteKey);
                        break;
                    case TipoRegistro.CurrentConfig:
                        if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.CurrentConfig, RegistryView.Registry64);
                        else reg = RegistryKey.OpenBaseKey(RegistryHive.CurrentConfig, RegistryView.Registry32);
                        reg = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.ExecuteKey);
                        break;
                    case TipoRegistro.Users:
                        if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.Users, RegistryView.Registry64);
                        else reg = RegistryKey.OpenBaseKey(RegistryHive.Users, RegistryView.Registry32);
                        reg = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.ExecuteKey);
                        break;
                }
            }
            catch (Exception)
            {
                // Any failure while opening, such as denied access, turns into a null result.
                return null;
            }

            // A missing key, or a registro value that matches no case, ends here with null.
            if (reg == null)
            {
                return null;
            }
            object retvalue = reg.GetValue(nomevalore);
            // A value whose text form is empty is returned as null, so an empty string value
            // cannot be told apart from a missing one.
            if (retvalue != null && retvalue.ToString() == string.Empty) return null;
            return retvalue;
        }

        /// <summary>
        /// Restituisce il percorso di memorizzazione dei parametri di registro nel registro di sistema.
        /// </summary>
        /// <returns>Percorso di memorizzazione dei paramentri di registro.</returns>
        public static string ChiaveRegistro()
        {
            // The last folder of the current working directory ends the path; for example,
            // C:\Apps\Hotel gives SOFTWARE\ZENRELOR\GAE\Hotel.
            return @"SOFTWARE\ZENRELOR\GAE\" + Path.GetFileName(Environment.CurrentDirectory);
        }

        /// <summary>
        /// Scrive un nuovo valore all'interno di una chiave di registro
        /// </summary>
        /// <param name="registro">Tipo di registro (HKeyLocalMachine ,HKeyCurrentUser, HKeyClassesRoot, HKeyCurrentConfig, HKeyUsers)</param>
        /// <param name="chiave">Nome della chiave</param>
        /// <param name="nomevalore">Nome del valore</param>
        /// <param name="valore">Nuovo valore</param>
        public static bool ScriviChiave(TipoRegistro registro, string chiave, string nomevalore, string valore)
        {
            // Unlike reads, writes always apply the Wow6432Node rewrite on a 64-bit OS; there is
            // no variant that skips it.
            if (Environment.Is64BitOperatingSystem && chiave.ToUpper().StartsWith("SOFTWARE\\")) chiave = "SOFTWARE\\Wow6432Node" + chiave.Substring(8);

            bool outres = true;
            RegistryKey reg = null;
            RegistryKey key = null;
            // Errors while opening or creating the key are not caught here and reach the caller;
            // only SetValue failures become false.
            switch (registro)
            {
                case TipoRegistro.LocalMachine:
                    if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry64);
                    else reg = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32);
                    // The key is opened with write rights first; if it is absent, CreateSubKey
                    // makes it, together with any missing parent keys.
                    key = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.WriteKey);
                    if (key == null) key = reg.CreateSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree);
                    break;
                case TipoRegistro.CurrentUser:
                    if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.CurrentUser, RegistryView.Registry64);
                    else reg = RegistryKey.OpenBaseKey(RegistryHive.CurrentUser, RegistryView.Registry32);
                    key = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.WriteKey);
                    if (key == null) key = reg.CreateSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree);
                    break;
                case TipoRegistro.ClassesRoot:
                    if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.ClassesRoot, RegistryView.Registry64);
                    else reg = RegistryKey.OpenBaseKey(RegistryHive.ClassesRoot, RegistryView.Registry32);
                    key = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.WriteKey);
                    if (key == null) key = reg.CreateSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree);
                    break;
                case TipoRegistro.CurrentConfig:
                    if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.CurrentConfig, RegistryView.Registry64);
                    else reg = RegistryKey.OpenBaseKey(RegistryHive.CurrentConfig, RegistryView.Registry32);
                    key = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.WriteKey);
                    if (key == null) key = reg.CreateSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree);
                    break;
                case TipoRegistro.Users:
                    if (Environment.Is64BitOperatingSystem) reg = RegistryKey.OpenBaseKey(RegistryHive.Users, RegistryView.Registry64);
                    else reg = RegistryKey.OpenBaseKey(RegistryHive.Users, RegistryView.Registry32);
                    key = reg.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.WriteKey);
                    if (key == null) key = reg.CreateSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree);
                    break;
            }

            // Null here means the key could not be opened or created, or registro matched no case.
            if (key == null) return false;

            try
            {
                // A string value is stored as REG_SZ.
                key.SetValue(nomevalore, valore);
            }
            catch (Exception)
            {
                // SetValue failures, such as missing rights, give a false result instead of an
                // exception.
                outres = false;
            }

            return outres;
        }

    }
}
