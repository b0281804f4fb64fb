#!/bin/bash
# Lists the errors of a project with its whole NotYetCompiling group put back in (the project file is restored after).
# Usage: tools/all_errors.sh <project> [kept-out regex]
p=$1; keep=${2:-^$}
cp "$p" /tmp/all_errors.bak
python3 - "$p" "$keep" <<'PY'
import re, sys
p, keep = sys.argv[1], sys.argv[2]
s = open(p).read()
s = re.sub(r'(<ItemGroup Label="NotYetCompiling">\n)(.*?)(  </ItemGroup>)', lambda m: m.group(1) + ''.join(l + '\n' for l in re.findall(r'    <Compile Remove="[^"]*" />', m.group(2)) if re.search(keep, l)) + m.group(3), s, flags=re.S)
open(p, 'w').write(s)
PY
dotnet build "$p" -v q -nologo -clp:NoSummary 2>&1 | grep "error" | sort -u
cp /tmp/all_errors.bak "$p"
