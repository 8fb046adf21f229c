/*
 * Declares read-only, index-based access to object items together with their count.
 */
using System;

namespace EvteRio.Windows.iGridLib {
    public interface IiGEnumerableCollection {
        Object this[int index] { get; }
        int Count { get; }
    }
}
