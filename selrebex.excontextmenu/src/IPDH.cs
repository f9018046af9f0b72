/*
 * Exposes AxHost's protected conversion so an Image becomes an OLE picture object; TRYImage
 * returns any non-Image value unchanged.
 */
using System.Windows.Forms;
using System.Drawing;

class IPDH : AxHost
{
	public IPDH() : base("")
	{
	}

	public static object GetIPictureDisp(Image image)
	{
		return GetIPictureDispFromPicture(image);
	}

	public static object TRYImage(object Picture)
	{
		if (Picture != null)
		{
			Image i = Picture as System.Drawing.Image;
			if (i != null)
			{
				return GetIPictureDisp(i);
			}
		}
		return Picture;
	}
}
