// Stands in for the DevExpress WinForms controls (DevExpress.LookAndFeel, DevExpress.Skins,
// DevExpress.UserSkins): skins are only names here; the look stays that of Windows Forms.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Reflection;

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat = 0, UltraFlat = 1, Style3D = 2, Office2003 = 3, Skin = 4 }

    /// <summary>The look of a control: a skin name and style, or "use the default look".</summary>
    public class UserLookAndFeel : IDisposable
    {
        static UserLookAndFeel defaultLookAndFeel;
        /// <summary>The application's default look, followed by every look whose UseDefaultLookAndFeel is True.</summary>
        public static UserLookAndFeel Default => defaultLookAndFeel ?? (defaultLookAndFeel = new UserLookAndFeel(null) { UseDefaultLookAndFeel = false, skinName = "DevExpress Style" });

        string skinName = ""; LookAndFeelStyle style = LookAndFeelStyle.Skin; bool useDefault = true, useXP;
        public UserLookAndFeel(object owner) { Owner = owner; }
        public object Owner { get; }
        public event EventHandler StyleChanged;
        void Raise() => StyleChanged?.Invoke(this, EventArgs.Empty);

        UserLookAndFeel Active => useDefault && this != defaultLookAndFeel ? Default : this;
        public string SkinName { get => useDefault && this != defaultLookAndFeel ? Default.SkinName : skinName; set { skinName = value ?? ""; Raise(); } }
        public LookAndFeelStyle Style { get => Active.style; set { style = value; Raise(); } }
        public bool UseDefaultLookAndFeel { get => useDefault; set { useDefault = value; Raise(); } }
        public bool UseWindowsXPTheme { get => useXP; set { useXP = value; Raise(); } }
        public string ActiveSkinName => Active.skinName;
        public LookAndFeelStyle ActiveStyle => Active.style;

        public void SetSkinStyle(string skinName)
        {
            this.skinName = skinName ?? ""; style = LookAndFeelStyle.Skin; useDefault = false; useXP = false; Raise();
        }
        /// <summary>
        /// The palette name is ignored in this stub, unlike DevExpress, which applies that palette
        /// of the skin.
        /// </summary>
        public void SetSkinStyle(string skinName, string paletteName) => SetSkinStyle(skinName);
        public void SetStyle(LookAndFeelStyle style, bool useWindowsXPTheme, bool useDefaultLookAndFeel)
        {
            this.style = style; useXP = useWindowsXPTheme; useDefault = useDefaultLookAndFeel; Raise();
        }
        public void SetDefaultStyle() { useDefault = true; Raise(); }
        public void SetWindowsXPStyle() { useXP = true; useDefault = false; Raise(); }
        public void SetFlatStyle() => SetStyle(LookAndFeelStyle.Flat, false, false);
        public void SetUltraFlatStyle() => SetStyle(LookAndFeelStyle.UltraFlat, false, false);
        public void SetStyle3D() => SetStyle(LookAndFeelStyle.Style3D, false, false);
        public void SetOffice2003Style() => SetStyle(LookAndFeelStyle.Office2003, false, false);
        public void Assign(UserLookAndFeel source)
        {
            if (source == null) return;
            skinName = source.skinName; style = source.style; useDefault = source.useDefault; useXP = source.useXP; Raise();
        }
        public void Reset() { skinName = ""; style = LookAndFeelStyle.Skin; useDefault = true; useXP = false; Raise(); }
        public void Dispose() { }
        public override string ToString() => SkinName;
    }

    /// <summary>A component whose LookAndFeel is the application's default look.</summary>
    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel => UserLookAndFeel.Default;
        public bool EnableBonusSkins { get; set; }
    }
}

namespace DevExpress.Skins
{
    /// <summary>A skin: only its name.</summary>
    public class SkinContainer
    {
        public SkinContainer(string name) { SkinName = name; }
        public string SkinName { get; }
        public override string ToString() => SkinName;
    }

    public class SkinContainerCollection : List<SkinContainer>
    {
        public SkinContainer this[string name] => Find(s => string.Equals(s.SkinName, name, StringComparison.OrdinalIgnoreCase));
    }

    /// <summary>Registers skin assemblies and form skinning; the skins are only names here.</summary>
    public class SkinManager
    {
        static SkinManager defaultManager;
        public static SkinManager Default => defaultManager ?? (defaultManager = new SkinManager());
        public static bool AllowFormSkins { get; private set; }
        public static bool AllowMdiFormSkins { get; private set; }
        /// <summary>
        /// These only set flags in this stub; forms keep the Windows Forms frame, unlike
        /// DevExpress, where enabling form skins draws skinned window borders.
        /// </summary>
        public static void EnableFormSkins() => AllowFormSkins = true;
        public static void DisableFormSkins() => AllowFormSkins = false;
        public static void EnableFormSkinsIfNotVista() => AllowFormSkins = true;
        public static void EnableMdiFormSkins() => AllowMdiFormSkins = true;
        public static void DisableMdiFormSkins() => AllowMdiFormSkins = false;

        public SkinManager()
        {
            foreach (var n in new[] { "DevExpress Style", "DevExpress Dark Style", "Office 2007 Blue", "Office 2007 Black",
                "Office 2007 Silver", "Office 2010 Blue", "Office 2010 Black", "Office 2010 Silver", "Office 2013",
                "Office 2016 Colorful", "Office 2019 Colorful", "Visual Studio 2013 Blue", "Seven Classic", "VS2010", "The Bezier", "Basic" })
                Skins.Add(new SkinContainer(n));
        }
        public SkinContainerCollection Skins { get; } = new SkinContainerCollection();
        readonly List<Assembly> assemblies = new List<Assembly>();
        /// <summary>Adds the skin names that an assembly's skin classes (e.g. BonusSkins) carry.</summary>
        public void RegisterAssembly(Assembly assembly)
        {
            if (assembly == null || assemblies.Contains(assembly)) return;
            assemblies.Add(assembly);
            foreach (var t in assembly.GetTypes())
            {
                var f = t.GetField("SkinNames", BindingFlags.Public | BindingFlags.Static);
                if (f?.GetValue(null) is string[] names)
                    foreach (var n in names) if (Skins[n] == null) Skins.Add(new SkinContainer(n));
            }
        }
        public void RegisterSkin(SkinContainer skin) { if (skin != null && Skins[skin.SkinName] == null) Skins.Add(skin); }
        public SkinContainer GetSkin(string name) => Skins[name];
    }
}

namespace DevExpress.UserSkins
{
    /// <summary>The bonus skins (names only).</summary>
    public class BonusSkins
    {
        public static readonly string[] SkinNames = { "Coffee", "Liquid Sky", "London Liquid Sky", "Glass Oceans", "Stardust",
            "Xmas 2008 Blue", "Valentine", "McSkin", "Summer 2008", "Pumpkin", "Dark Side", "Springtime", "Darkroom",
            "Foggy", "High Contrast", "Seven", "Sharp", "Sharp Plus", "Blueprint", "Whiteprint", "Caramel", "Money Twins",
            "Lilian", "iMaginary", "Black", "Blue", "Metropolis", "Metropolis Dark" };
        /// <summary>
        /// Both Register methods pass this one assembly, and RegisterAssembly reads SkinNames from
        /// every type in it, so the first call of either adds the bonus and the Office names
        /// together and the second adds nothing; in DevExpress each registers only its own skins.
        /// </summary>
        public static void Register() => DevExpress.Skins.SkinManager.Default.RegisterAssembly(typeof(BonusSkins).Assembly);
    }
    /// <summary>The Office skins (names only).</summary>
    public class OfficeSkins
    {
        public static readonly string[] SkinNames = { "Office 2007 Green", "Office 2007 Pink", "Office 2010 Blue", "Office 2010 Black", "Office 2010 Silver" };
        public static void Register() => DevExpress.Skins.SkinManager.Default.RegisterAssembly(typeof(OfficeSkins).Assembly);
    }
}
