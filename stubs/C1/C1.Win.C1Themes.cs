// A small stand-in for the ComponentOne theme controller (C1.Win.C1Themes), written for this project.
// Themes are cosmetic: the controller accepts them and leaves the controls' look as it is.
using System.Collections.Generic;
using System.ComponentModel;

namespace C1.Win.C1Themes
{
    public class C1ThemeController : Component, ISupportInitialize
    {
        private readonly Dictionary<object, string> _themes = new Dictionary<object, string>();

        public C1ThemeController() { }
        public C1ThemeController(IContainer container) { container?.Add(this); }

        public static string ApplicationTheme { get; set; } = "";
        public string Theme { get; set; } = "";

        public void SetTheme(object component, string theme) { _themes[component] = theme; }

        public string GetTheme(object component)
        {
            string t;
            return _themes.TryGetValue(component, out t) ? t : "";
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
