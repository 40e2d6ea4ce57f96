/*
 * Holds a grid as a list of column descriptors plus a list of object arrays, one array per row,
 * and makes it enumerable so it can be handed to an ItemsSource. Enumeration walks a snapshot of
 * the rows through a hand-written IEnumerator over an object array.
 */
using System;
using System.Collections;
using System.Collections.Generic;

namespace Presenze.MatricePresenze
{
    public class ColonneMatrice
    {
        public string Name { get; set; }
        public string StringFormat { get; set; }

        public override string ToString()
        {
            return Name;
        }
    }

    public class DatiMatrice : IEnumerable
    {
        public List<ColonneMatrice> Colonne { get; set; }
        public List<object[]> Righe { get; set; }

        IEnumerator IEnumerable.GetEnumerator()
        {
            // ToArray copies the row references into a new array, so rows added to Righe
            // afterwards are not seen by an enumerator already created.
            var list = Righe.ToArray();
            return (new GenericEnumerator(list));
        }

    }

    public class GenericEnumerator : IEnumerator
    {
        private readonly object[] _list;

        // Enumerators are positioned before the first element until the 
        // first MoveNext() call. 
        private int _position = -1;

        public GenericEnumerator(object[] list)
        {
            _list = list;
        }

        public bool MoveNext()
        {
            _position++;
            return (_position < _list.Length);
        }

        public void Reset()
        {
            _position = -1;
        }

        public object Current
        {
            get
            {
                try
                {
                    // Before the first MoveNext the position is -1 and after the last row it
                    // equals the length; both raise IndexOutOfRangeException here, turned into the
                    // InvalidOperationException that IEnumerator callers expect.
                    return _list[_position];
                }
                catch (IndexOutOfRangeException)
                {
                    throw new InvalidOperationException();
                }
            }
        }
    }
}
