cd /tmp/p007
# args: list of "PART:mod" swaps
: > own.txt; : > swap_excl.txt
for pm in "$@"; do part=${pm%%:*}; m=${pm#*:}
  for f in $(ls /work/main/$part/src/ | grep -i "^$m\(\.[0-9]*\)\?\.vb$"); do echo "..\\..\\$part\\src\\$f" >> own.txt; done
  echo $m >> swap_excl.txt
done
cat base_excl.txt dyn.txt swap_excl.txt > excl.txt
python3 gen.py > /dev/null
cd /work/main; dotnet build 007_BelneLix/src/BelneLix.vbproj -p:BuildRoot=/tmp/b_p007/ 2>&1 | grep -E "error" | sort -u > /tmp/p007.err; echo "$* => $(wc -l < /tmp/p007.err)"
