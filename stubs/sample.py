#!/usr/bin/env python3
"""Sample data for the stand-in of the vendor's two download servers (stubs/).

Writes under ROOT the tree that sszip reads from <server>/ss/: the latest period's ss.txt and
version files, each product's zip, the three past periods that the combo box lists, the tools
and the updater's stamp. Every installer inside a zip is a stand-in script; unzip32.exe is built
from unzip32exe.cs.
Usage: sample.py ROOT
"""
import os
import subprocess
import sys
import zipfile

NENDO, STAMP = "8", "2026/12/01"
PERIODS = [("2026b3", "2026年12月 1日更新", "2026/12/01"), ("2026b2", "2026年11月 2日更新", "2026/11/02"),
           ("2026b1", "2026年10月 1日更新", "2026/10/01"), ("2026a6", "2026年 9月 1日更新", "2026/09/01")]
PRODUCTS = [("ss32", "adoboku"), ("sno32", "ANOURIN"), ("sno322", "ANOURIN"), ("sko32", "AKOUWAN"),
            ("min32", "AMINKAN"), ("ss32n", "adoboku"), ("ji32", "ajikou"), ("all", "adata")]

HEAD = """#!/bin/sh
# Stand-in from stubs/sample.py, not the vendor's program: it installs nothing real.
# It leaves its mark ($0.ran) and {what}.
W=$(cd "$(dirname "$0")" && pwd); D=${{W%adata/work}}
echo ran > "$0.ran"
"""


def write(path, text, mode=0o644):
    os.makedirs(os.path.dirname(path), exist_ok=True)
    with open(path, "w", encoding="utf-8", newline="") as f:
        f.write(text)
    os.chmod(path, mode)


def installer(path, name, what, body):
    entry = zipfile.ZipInfo(name + ".exe")
    entry.create_system, entry.external_attr = 3, 0o100755 << 16
    with zipfile.ZipFile(path, "w") as z:
        z.writestr(entry, HEAD.format(what=what) + body)


def version_install(period, date, n, name, folder):
    line = f"{date},{name}"
    return (f'mkdir -p "${{D}}{folder}"\n'
            f"printf '{line}\\r\\n' > \"${{D}}{folder}/{period}_{n}.txt\"\n"
            f"printf '{line}\\r\\n' > \"${{D}}{folder}/ssver{n}.txt\"\n")


def program_install(folder, exe):
    standin = HEAD.format(what="stands in for " + exe)
    return f'mkdir -p "${{D}}{folder}"\ncat > "${{D}}{folder}/{exe}" <<\'END\'\n{standin}END\nchmod 755 "${{D}}{folder}/{exe}"\n'


def main(root):
    ss = os.path.join(root, "ss")
    write(f"{ss}/ss.txt", f"{PERIODS[0][0]}\r\n{PERIODS[0][1]}\r\n{NENDO}\r\n")
    write(f"{ss}/szdate.txt", STAMP + "\r\n")
    for period, updated, date in PERIODS:
        write(f"{ss}/{period}/ss.txt", f"{period}\r\n{updated}\r\n{NENDO}\r\n")
        for n, (name, folder) in enumerate(PRODUCTS if period == PERIODS[0][0] else PRODUCTS[:6]):
            write(f"{ss}/{period}/{period}_{n}.txt", f"{date},{name}\r\n")
            installer(f"{ss}/{period}/{name}.zip", name, f"records {name} of {period} ({date}) where sszip checks it",
                      version_install(period, date, n, name, folder))
    installer(f"{ss}/instmenu.zip", "instmenu", "installs the stand-in ssMenu.exe", program_install("adoboku", "ssMenu.exe"))
    installer(f"{ss}/tvsetup.zip", "tvsetup", "installs the stand-in TeamViewerQS_ja.exe",
              program_install("adata", "TeamViewerQS_ja.exe"))
    installer(f"{ss}/zpinst.zip", "zpinst", "writes the new stamp to <drive>sszip/szdate.txt",
              f'[ -d "${{D}}sszip" ] && printf \'{STAMP}\\r\\n\' > "${{D}}sszip/szdate.txt"\n')
    subprocess.run(["mcs", "-nologo", f"-out:{ss}/unzip32.exe", os.path.join(os.path.dirname(__file__), "unzip32exe.cs")],
                   check=True)


if __name__ == "__main__":
    main(sys.argv[1])
