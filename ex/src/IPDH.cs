/*
 * Turns System.Drawing images into OLE picture objects; subclassing AxHost gives access to its
 * protected static GetIPictureDispFromPicture helper.
 */
using System.Windows.Forms;
using System.Drawing;

class IPDH : AxHost
{
    public IPDH() : base(""){}

    public static object GetIPictureDisp(Image image){
		return AxHost.GetIPictureDispFromPicture(image);
	}

    public static object TRYImage(object Picture){
        if (Picture != null){
            System.Drawing.Image oImage = Picture as System.Drawing.Image;
            if (oImage != null)
                return GetIPictureDisp(oImage);
        }
        // Null and non-image values are returned unchanged.
        return Picture;
    }
}
