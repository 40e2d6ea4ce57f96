/*
 * Deep-copies an object by saving it as XAML in memory and loading it back. Returns null for null
 * input or when the loaded object is not a T.
 */
using System.Windows.Markup;
using System.IO;


namespace Main
{
    public static class ExtensionMethods
    {
        public static T XamlClone<T>(this T original) where T : class
        {
            if (original == null) return null;
            object retObject;
            using (var stream = new MemoryStream())
            {
                XamlWriter.Save(original, stream);
                // Rewinds so the reader starts at the beginning of the saved XAML.
                stream.Seek(0, SeekOrigin.Begin);
                retObject = XamlReader.Load(stream);
            }

            if (retObject is T)
                return (T)retObject;
            else 
                return null;
        }
    }
}
