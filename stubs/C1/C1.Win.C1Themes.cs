// A small stand-in for the ComponentOne theme controller (C1.Win.C1Themes), written for this project.
// Themes are cosmetic: the controller accepts them and leaves the controls' look as it is.
using System.ComponentModel;

namespace C1.Win.C1Themes
{
    public class C1ThemeController : Component, ISupportInitialize
    {
        public void SetTheme(object component, string theme) { }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
