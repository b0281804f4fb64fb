#!/usr/bin/env python3
"""Writes <Class>.resx beside the designers of 003_GUI/src and 002_GUI/src for every key their ComponentResourceManager
asks for: images and icons as the blank placeholders in 003_GUI/art, serialized property values as their plain (empty)
values. Run from the repository root; rerun after adding a designer."""
import os, re, sys
BF = dict(l.split() for l in open(os.path.join(os.path.dirname(__file__), 'empty-collections.b64')))
HEAD = open(os.path.join(os.path.dirname(__file__), 'gen_resources.py')).read().split("HEAD = '''")[1].split("'''")[0]
def kind(t):
    t = t.replace(' ', '')
    if t.endswith('Icon'): return ('ref', 'blank.ico', 'System.Drawing.Icon')
    if t.endswith('Image') or t.endswith('Bitmap'): return ('ref', 'blank.png', 'System.Drawing.Bitmap')
    if 'HashSet' in t: return ('bf', 'HashSetString')
    if 'Integer' in t or '<int>' in t: return ('bf', 'ListInt')
    if 'String' in t or '<string>' in t: return ('bf', 'ListString')
    raise SystemExit('unknown type ' + t)
for d in ('003_GUI/src', '002_GUI/src'):
    art = os.path.relpath('003_GUI/art', d).replace('/', '\\')
    for f in sorted(os.listdir(d)):
        if not (f.endswith('.vb') or f.endswith('.cs')): continue
        s = open(os.path.join(d, f), encoding='utf-8-sig', errors='replace').read()
        keys = re.findall(r'(?:CType\(resources\.GetObject\("([^"]+)"\),\s*([\w.(). ]+?)\)|\(\(?([\w.<>]+)\)\(?resources\.GetObject\("([^"]+)"\))', s)
        if not keys: continue
        cls = re.search(r"^\s*(?:(?:public|internal|partial|Partial|Public|Friend)\s+)*(?:class|Class)\s+(\w+)", s, re.M).group(1)
        out = os.path.join(d, cls + '.resx')
        body = ''
        seen = set()
        for k1, t1, t2, k2 in keys:
            k, t = (k1, t1) if k1 else (k2, t2)
            if k in seen: continue
            seen.add(k)
            kd = kind(t)
            if kd[0] == 'ref':
                body += ('  <data name="%s" type="System.Resources.ResXFileRef, System.Windows.Forms"><value>%s\\%s;%s, System.Drawing, '
                         'Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a</value></data>\n' % (k, art, kd[1], kd[2]))
            else:
                body += '  <data name="%s" mimetype="application/x-microsoft.net.object.binary.base64"><value>%s</value></data>\n' % (k, BF[kd[1]])
        if os.path.exists(out):
            prev = open(out).read()
            if body in prev: continue
            body = prev.split(HEAD)[1].rsplit('</root>', 1)[0] + ''.join(l + '\n' for l in body.splitlines() if l not in prev)
        open(out, 'w').write(HEAD + body + '</root>\n')
        print(out)
