cd /work/main
dotnet build 004_SolsaNix/src/SolsaNix.vbproj -p:BuildRoot=/tmp/b_p004/ 2>&1 | grep -E "error BC" | sort -u > /tmp/p004/e.txt
wc -l < /tmp/p004/e.txt
cd /tmp/p004; (grep BC30451 e.txt | grep -oE "'[^']+' is not declared" | cut -d"'" -f2; grep BC30456 e.txt | grep -oE "'\w+' is not a member of 'mod\w+'" | cut -d"'" -f2) | sort -u > names.txt
