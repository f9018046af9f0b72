// Stand-in for the FontAwesome.Sharp package, which is not served here: the icon controls with the
// members the program's designers set. Icons are blank placeholders; the controls behave as the
// plain button and picture box they derive from.
using System.Drawing;
using System.Windows.Forms;

namespace FontAwesome.Sharp
{
    public enum IconChar { None, Add, CarRear, FileArrowDown, FilePdf, ListUl, MagnifyingGlassPlus, NoteSticky, Nutritionix, Phone, Plus, Ticket, Users }

    public enum IconFont { Auto, Solid, Regular, Brands }

    public class IconButton : Button
    {
        public IconChar IconChar { get; set; }
        public Color IconColor { get; set; } = Color.Black;
        public IconFont IconFont { get; set; }
        public int IconSize { get; set; } = 48;
    }

    public class IconPictureBox : PictureBox
    {
        public IconChar IconChar { get; set; }
        public Color IconColor { get; set; } = Color.Black;
        public IconFont IconFont { get; set; }
        public int IconSize { get; set; } = 32;
    }
}
