// Stand-in for Microsoft.VisualBasic.Compatibility.VB6.Support.IPictureDispToImage (VB6 compatibility library, absent from
// Mono). A VB module, so Visual Basic callers write VB6.IPictureDispToImage. The pictures here are the ones the SDK
// stand-ins hand out, images already; the result is a copy, as the original gives a new Image for an OLE picture.
using System.Drawing;
using Microsoft.VisualBasic.CompilerServices;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    [StandardModule]
    public static class Support
    {
        public static Image IPictureDispToImage(object pict) => pict == null ? null : new Bitmap((Image)pict);
    }
}
