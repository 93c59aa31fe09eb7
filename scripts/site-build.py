#!/usr/bin/env python3
"""Build helper of the site (010_ASP/src/App.vbproj).
  site-build.py res <strings file> <out.res> <version>  the string resource of the generated page classes as a
      Win32 .res: type and name MONO_PE_RESOURCE_ID_ASPNET_STRING (0x65; Mono 6 matches the name), neutral language;
      beside it the version resource (VS_VERSIONINFO) that the compiler would have written.
  site-build.py compiled <site dir>  one bin/*.compiled mapping per generated class (ASP.*, from its
      AppRelativeVirtualPath) for Mono's precompiled-site loader, global.asax and the global resources
      (App.dll), an empty placeholder file at each virtual path that has no markup, and per folder the
      local resources (App_LocalResources/*.resx) as bin/App_LocalResources.<folder>.dll (Mono's resgen
      and al), which Mono's VB compiler path cannot embed at run time. The site is at /spamcenter."""
import glob, os, re, struct, subprocess, sys, tempfile, zlib

def version_info(version):
    def block(key, value=b'', text=False, children=()):
        b = (key + '\0').encode('utf-16-le')
        b += b'\0' * (-(6 + len(b)) % 4) + value
        for c in children:
            b += b'\0' * (-(6 + len(b)) % 4) + c
        return struct.pack('<HHH', 6 + len(b), len(value) // 2 if text else len(value), int(text)) + b
    string = lambda key, v: block(key, (v + '\0').encode('utf-16-le'), True)
    n = [int(x) for x in (version.split('.') + ['0'] * 4)[:4]]
    fixed = struct.pack('<13I', 0xFEEF04BD, 0x10000, n[0] << 16 | n[1], n[2] << 16 | n[3], n[0] << 16 | n[1], n[2] << 16 | n[3],
                        0x3F, 0, 4, 2, 0, 0, 0)
    table = block('000004b0', text=True, children=[string('FileVersion', version), string('ProductVersion', version)])
    return block('VS_VERSION_INFO', fixed, children=[block('StringFileInfo', text=True, children=[table]),
                                                     block('VarFileInfo', text=True, children=[block('Translation', struct.pack('<HH', 0, 0x4b0))])])

def res(src, out, version):
    data = open(src, 'rb').read()
    def entry(typ, name, body):
        hdr = struct.pack('<HHHHIHHII', 0xFFFF, typ, 0xFFFF, name, 0, 0x30, 0, 0, 0)
        rec = struct.pack('<II', len(body), 8 + len(hdr)) + hdr + body
        return rec + b'\0' * (-len(rec) % 4)
    with open(out, 'wb') as f:
        f.write(entry(0, 0, b'') + entry(0x65, 0x65, data) + entry(16, 1, version_info(version)))

def compiled(site):
    bindir = os.path.join(site, 'bin')
    os.makedirs(bindir, exist_ok=True)
    maps = [('/', 9, None, None)]
    for vb in glob.glob(os.path.join(site, '**', '*.vb'), recursive=True):
        if os.sep + 'obj' + os.sep in vb or os.sep + 'bin' + os.sep in vb:
            continue
        text = open(vb, encoding='utf-8-sig', errors='replace').read()
        asp = re.search(r'^\s*Namespace\s+ASP\s*$(.*?)^\s*End\s+Namespace', text, re.M | re.S | re.I)
        if not asp:
            continue
        body = asp.group(1)
        for m in re.finditer(r'^\s*(?:Partial\s+)?Public\s+(?:Partial\s+)?Class\s+(\w+)(.*?)^\s*End\s+Class', body, re.M | re.S | re.I):
            cls, code = m.group(1), m.group(2)
            vp = re.search(r'AppRelativeVirtualPath\s*=\s*"~(/[^"]+)"', code)
            if vp:
                maps.append((vp.group(1), 3, cls, text))
            elif re.search(r'Inherits\s+(System\.Web\.)?HttpApplication', code):
                maps.append(('/Global.asax', 8, cls, text))
    for old in glob.glob(os.path.join(bindir, '*.compiled')):
        os.remove(old)
    for vp, kind, cls, text in maps:
        h = zlib.crc32(vp.lower().encode())
        name = 'App_GlobalResources' if kind == 9 else '%s.%08x' % (vp.rsplit('/', 1)[1], h)
        typ = ' type="ASP.%s"' % cls if cls else ''
        fh = zlib.crc32(text.encode()) if text else 0
        with open(os.path.join(bindir, name + '.compiled'), 'w') as f:
            f.write('<?xml version="1.0" encoding="utf-8"?>\n<preserve resultType="%d" virtualPath="%s" hash="%x" '
                    'filehash="%x" flags="%s" assembly="App"%s />\n' % (kind, vp, h, fh, '100' if kind == 9 else '110000', typ))
        path = os.path.join(site, vp.lstrip('/'))
        if kind in (3, 8) and not os.path.exists(path):
            os.makedirs(os.path.dirname(path), exist_ok=True)
            open(path, 'w').close()

    tmp = tempfile.mkdtemp()
    for d in sorted({os.path.dirname(p) for p in glob.glob(os.path.join(site, '**', 'App_LocalResources', '*.resx'), recursive=True)}):
        rel = os.path.relpath(os.path.dirname(d), site).replace(os.sep, '/').strip('.')
        name = 'App_LocalResources.' + (rel.replace('/', '.') or 'root')
        embed = []
        for resx in sorted(glob.glob(os.path.join(d, '*.resx'))):
            res = os.path.join(tmp, os.path.basename(resx)[:-5] + '.resources')
            subprocess.run(['resgen', resx, res], check=True, stdout=subprocess.DEVNULL)
            embed.append('/embed:%s,%s' % (res, os.path.basename(res)))
        subprocess.run(['al', '/target:lib', '/out:' + os.path.join(bindir, name + '.dll')] + embed, check=True, stdout=subprocess.DEVNULL)
        with open(os.path.join(bindir, name + '.compiled'), 'w') as f:
            f.write('<?xml version="1.0" encoding="utf-8"?>\n<preserve resultType="1" virtualPath="/spamcenter/%s" hash="0" '
                    'filehash="0" flags="100" assembly="%s" />\n' % ((rel + '/' if rel else '') + 'App_LocalResources/', name))

if __name__ == '__main__':
    res(*sys.argv[2:5]) if sys.argv[1] == 'res' else compiled(sys.argv[2])
