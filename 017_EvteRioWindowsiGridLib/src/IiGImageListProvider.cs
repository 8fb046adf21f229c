/*
 * Declares a lookup that returns an ImageList chosen by a property name string.
 */
using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib {
    public interface IiGImageListProvider {
        ImageList GetImageList(string propertyName);
    }
}
