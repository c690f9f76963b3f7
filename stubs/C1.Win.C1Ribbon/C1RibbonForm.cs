// Stand-in for ComponentOne's C1.Win.C1Ribbon.C1RibbonForm (not available here): an ordinary,
// unsealed Windows Forms form that keeps the visual style and caption font its callers set.
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Ribbon
{
    public class C1RibbonForm : Form
    {
        /// <summary>The colour scheme; stored only (the form keeps the system look).</summary>
        public VisualStyle VisualStyle { get; set; }

        /// <summary>The font of the caption bar; stored only (the window manager draws the caption).</summary>
        public Font CaptionFont { get; set; }
    }

    /// <summary>
    /// Colour schemes. The numbers are the ones the programs' visualStyle argument uses (AP's
    /// setVisualStyle maps 1..7 to these names, and the VB parts assign that number directly);
    /// Office2013Colorful is the one GL's start names.
    /// </summary>
    public enum VisualStyle
    {
        System = 0,
        Office2007Blue = 1,
        Office2007Silver = 2,
        Custom = 3,
        Office2010Blue = 4,
        Office2010Silver = 5,
        Office2007Black = 6,
        Office2010Black = 7,
        Office2013Colorful = 8,
    }
}
