#!/usr/bin/env python3
"""Writes a My.Resources pair (Resources.resx + Resources.Designer.vb/.cs) whose images are the blank placeholders
in 003_GUI/art. Usage: gen_resources.py vb|cs <dir> <manifest base name> <namespace> name:kind ...  (kind = Bitmap|Icon)"""
import os, sys
lang, out, base, ns = sys.argv[1:5]
items = [a.split(':') for a in sys.argv[5:]]
art = os.path.relpath(os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', '003_GUI', 'art'), out)
HEAD = '''<?xml version="1.0" encoding="utf-8"?>
<root>
  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>
  <resheader name="version"><value>2.0</value></resheader>
  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
  <assembly alias="System.Windows.Forms" name="System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089" />
'''
def entry(name, kind):
    f = 'blank.ico' if kind == 'Icon' else 'blank.png'
    return ('  <data name="%s" type="System.Resources.ResXFileRef, System.Windows.Forms"><value>%s;System.Drawing.%s, '
            'System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a</value></data>\n'
            % (name, os.path.join(art, f).replace('/', '\\'), kind))
os.makedirs(out, exist_ok=True)
with open(os.path.join(out, 'Resources.resx'), 'w') as fh:
    fh.write(HEAD + ''.join(entry(n, k) for n, k in items) + '</root>\n')
if lang == 'vb':
    props = ''.join('''
        Friend ReadOnly Property %s() As System.Drawing.%s
            Get
                Return CType(ResourceManager.GetObject("%s", resourceCulture), System.Drawing.%s)
            End Get
        End Property
''' % (n, k, n, k) for n, k in items)
    code = '''Namespace My.Resources
    'My.Resources of this project: the images the code names (blank placeholders, see 003_GUI/art).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("%s", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
%s    End Module
End Namespace
''' % (base, props)
    open(os.path.join(out, 'Resources.Designer.vb'), 'w').write(code)
else:
    props = ''.join('''
        internal static System.Drawing.%s %s => (System.Drawing.%s)ResourceManager.GetObject("%s");
''' % (k, n, k, n) for n, k in items)
    code = '''// My.Resources of this project: the images the code names (blank placeholders, see 003_GUI/art).
namespace %s
{
    internal static class Resources
    {
        private static System.Resources.ResourceManager resourceMan;

        internal static System.Resources.ResourceManager ResourceManager =>
            resourceMan ?? (resourceMan = new System.Resources.ResourceManager("%s", typeof(Resources).Assembly));
%s    }
}
''' % (ns, base, props)
    open(os.path.join(out, 'Resources.Designer.cs'), 'w').write(code)
