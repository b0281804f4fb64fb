#!/usr/bin/env python3
"""Tries every file of a project's NotYetCompiling group: builds without the group, puts back the files that had
errors, repeats until the build is clean. Usage: tools/bring_in.py <project file>"""
import re, subprocess, sys, os
proj = sys.argv[1]
pdir = os.path.dirname(os.path.abspath(proj))
text = open(proj).read()
m = re.search(r'(<ItemGroup Label="NotYetCompiling">\n)(.*?)(  </ItemGroup>)', text, re.S)
lines = re.findall(r'    <Compile Remove="([^"]+)" />\n', m.group(2))
out = set()
def write(files):
    body = ''.join('    <Compile Remove="%s" />\n' % f for f in lines if f in files)
    open(proj, 'w').write(text[:m.start(2)] + body + text[m.end(2):])
def norm(p):
    return os.path.normpath(p)
def base(path):
    return os.path.basename(path).split('.')[0].lower()
try:
  for it in range(12):
      write(out)
      r = subprocess.run(['dotnet', 'build', proj, '-v', 'q', '-nologo', '-clp:NoSummary'], capture_output=True, text=True)
      errs = set(re.findall(r'^(\S.*?)\(\d+,\d+\): error \w+: .*\[(.*?)\]$', r.stdout, re.M))
      mine = {norm(f) for f, p in errs if norm(p) == norm(os.path.abspath(proj))}
      other = {p for f, p in errs if norm(p) != norm(os.path.abspath(proj))}
      if other:
          print('errors in other projects:', other); print(r.stdout[-3000:]); write(set(lines)); sys.exit(1)
      if not mine:
          break
      new = {f for f in lines if norm(os.path.join(pdir, f.replace('\\', '/'))) in mine}
      unknown = mine - {norm(os.path.join(pdir, f.replace('\\', '/'))) for f in lines}
      if unknown:
          # errors in files that compile today come from a listed file they go with: the other pieces of the same class
          # (or, in PendingScreens.vb, the class named in the error): keep those out
          names = {base(f) for f in unknown} | {n.lower() for n in re.findall(r"for class '(\w+)'", r.stdout)}
          new |= {f for f in lines if base(f) in names}
          if not new - out:
              print('errors in files not in the list:', unknown); print(r.stdout[-3000:]); write(set(lines)); sys.exit(1)
      out |= new
      print('pass', it, 'errors in', len(new), 'files; out now', len(out))
finally:
    pass
print('in:', len(lines) - len(out), 'out:', len(out))
